' Stands in for the VB6 intrinsic controls (Label, TextBox, MaskEdBox, buttons, frames, lists) on Windows Forms.
Imports System.ComponentModel
Imports System.Linq
Imports System.Drawing
Imports System.Windows.Forms

Namespace VBLibrary
    Friend Module VB6ControlHelper
        Friend Sub SetFocus(c As Control)
            ' Only a disabled control raises error 5 here, and a hidden one just takes Focus or
            ' Select. VB6 raises error 5 for an invisible control as well.
            If Not c.Enabled Then Err.Raise(5, , "Invalid procedure call or argument")
            If c.CanFocus Then c.Focus() Else c.Select()
        End Sub

        Friend Function BorderOf(v As VB6BorderStyleConstants) As BorderStyle
            Select Case v
                Case VB6BorderStyleConstants.None : Return Windows.Forms.BorderStyle.None
                Case VB6BorderStyleConstants.Fixed3D : Return Windows.Forms.BorderStyle.Fixed3D
                Case Else : Return Windows.Forms.BorderStyle.FixedSingle
            End Select
        End Function

        Friend Function VB6Shift(e As KeyEventArgs) As Short
            Return CShort(If(e.Shift, 1, 0) Or If(e.Control, 2, 0) Or If(e.Alt, 4, 0))
        End Function

        Friend Function ListAdd(items As IList, text As String, index As Integer) As Integer
            Dim it As New VB6ListItem With {.Text = text}
            ' An index below 0 or past the end appends the item here. VB6 AddItem raises error 5
            ' for an index outside 0 to ListCount.
            If index < 0 OrElse index >= items.Count Then Return items.Add(it)
            items.Insert(index, it)
            Return index
        End Function

        Friend Function ItemOf(items As IList, i As Integer) As VB6ListItem
            Dim o = items(i)
            Dim it = TryCast(o, VB6ListItem)
            If it Is Nothing Then
                it = New VB6ListItem With {.Text = CStr(o)}
                items(i) = it
            End If
            Return it
        End Function
    End Module

    Friend Class VB6ListItem
        Public Text As String
        Public Data As Integer
        Public Overrides Function ToString() As String
            Return Text
        End Function
    End Class

    Public Class VB6Label
        Inherits Label
        Private mBackStyle As VB6BackStyleConstants = VB6BackStyleConstants.Opaque

        Public Property Caption As String
            Get
                Return Text
            End Get
            Set(value As String)
                Text = value
            End Set
        End Property

        Public Property BackStyle As VB6BackStyleConstants
            Get
                Return mBackStyle
            End Get
            Set(value As VB6BackStyleConstants)
                mBackStyle = value
                ' Setting Opaque again leaves BackColor transparent here. VB6 paints the BackColor
                ' again when BackStyle goes back to Opaque.
                If value = VB6BackStyleConstants.Transparent Then BackColor = Color.Transparent
            End Set
        End Property

        Public Shadows Property BorderStyle As VB6BorderStyleConstants
            Get
                Return If(MyBase.BorderStyle = Windows.Forms.BorderStyle.None, VB6BorderStyleConstants.None, VB6BorderStyleConstants.FixedSingle)
            End Get
            Set(value As VB6BorderStyleConstants)
                MyBase.BorderStyle = BorderOf(value)
            End Set
        End Property

        ''' <summary>
        ''' The value is stored only and changes nothing drawn. VB6 draws 0 flat and 1
        ''' three-dimensional.
        ''' </summary>
        Public Property Appearance As VB6AppearanceConstants
    End Class

    Public Class VB6TextBox
        Inherits TextBox

        Public Event Change()
        Public Shadows Event KeyPress(ByRef KeyAscii As Short)

        Protected Overrides Sub OnTextChanged(e As EventArgs)
            MyBase.OnTextChanged(e)
            If Not VB6Form.Initializing Then RaiseEvent Change()
        End Sub

        Protected Overrides Sub OnKeyPress(e As KeyPressEventArgs)
            Dim k As Short = CShort(AscW(e.KeyChar))
            RaiseEvent KeyPress(k)
            If k = 0 Then
                e.Handled = True
            ElseIf k <> AscW(e.KeyChar) Then
                e.KeyChar = ChrW(k)
            End If
            MyBase.OnKeyPress(e)
        End Sub

        Public Sub SetFocus()
            VB6ControlHelper.SetFocus(Me)
        End Sub

        Public Property SelStart As Integer
            Get
                Return SelectionStart
            End Get
            Set(value As Integer)
                SelectionStart = value
            End Set
        End Property

        Public Property SelLength As Integer
            Get
                Return SelectionLength
            End Get
            Set(value As Integer)
                SelectionLength = value
            End Set
        End Property

        Public Property Locked As Boolean
            Get
                Return [ReadOnly]
            End Get
            Set(value As Boolean)
                [ReadOnly] = value
            End Set
        End Property

        Public Shadows Property ScrollBars As VBRUN.ScrollBarConstants
            Get
                Return CType(MyBase.ScrollBars, VBRUN.ScrollBarConstants)
            End Get
            Set(value As VBRUN.ScrollBarConstants)
                MyBase.ScrollBars = CType(value, Windows.Forms.ScrollBars)
            End Set
        End Property
    End Class

    Public Class VB6MaskEdBox
        Inherits MaskedTextBox

        Private mMask As String = ""
        Private mFormat As MaskFormat = MaskFormat.IncludeLiterals

        Public Event Change()
        Public Shadows Event KeyDown(ByRef KeyCode As Short, ByRef Shift As Short)
        Public Shadows Event KeyUp(ByRef KeyCode As Short, ByRef Shift As Short)

        ''' <summary>
        ''' ClipMode, Format and AutoTab are stored only in this stub. VB6 uses them to decide
        ''' whether copied text keeps the literals, to format the text when focus leaves, and to
        ''' move focus on once the mask is full.
        ''' </summary>
        Public Property ClipMode As MSMask.ClipModeConstants
        Public Shadows Property TextMaskFormat As MaskFormat
            Get
                Return mFormat
            End Get
            Set(value As MaskFormat)
                mFormat = value
            End Set
        End Property
        Public Property Format As String
        Public Property AutoTab As Boolean

        ' VB6 mask characters: # digit, 9 optional digit, ? letter, others as in .NET.
        Public Shadows Property Mask As String
            Get
                Return mMask
            End Get
            Set(value As String)
                mMask = If(value, "")
                Dim sb As New System.Text.StringBuilder()
                For Each ch In mMask
                    sb.Append(If(ch = "#"c, "0"c, If(ch = "?"c, "L"c, ch)))
                Next
                MyBase.Mask = sb.ToString()
            End Set
        End Property

        Public ReadOnly Property FormattedText As String
            Get
                If mMask = "" Then Return MyBase.Text
                Return MaskedTextProvider.ToString(True, True)
            End Get
        End Property

        Public Overrides Property Text As String
            Get
                If mMask = "" Then Return MyBase.Text
                ' While Mono redraws a changed mask it reads the text shown, and draws the new one only if they differ.
                If MyBase.Text <> MaskedTextProvider.ToString() Then Return MyBase.Text
                Dim f = mFormat
                Return MaskedTextProvider.ToString(f = MaskFormat.IncludePrompt OrElse f = MaskFormat.IncludePromptAndLiterals, f = MaskFormat.IncludeLiterals OrElse f = MaskFormat.IncludePromptAndLiterals).TrimEnd()
            End Get
            Set(value As String)
                If mMask <> "" AndAlso value IsNot Nothing Then value = New String(value.Where(Function(c) Char.IsLetterOrDigit(c)).ToArray())
                MyBase.Text = value
            End Set
        End Property

        Protected Overrides Sub OnTextChanged(e As EventArgs)
            MyBase.OnTextChanged(e)
            If Not VB6Form.Initializing Then RaiseEvent Change()
        End Sub

        Protected Overrides Sub OnKeyDown(e As KeyEventArgs)
            Dim kc As Short = CShort(e.KeyCode), sh = VB6Shift(e)
            RaiseEvent KeyDown(kc, sh)
            If kc = 0 Then e.SuppressKeyPress = True
            MyBase.OnKeyDown(e)
        End Sub

        Protected Overrides Sub OnKeyUp(e As KeyEventArgs)
            Dim kc As Short = CShort(e.KeyCode), sh = VB6Shift(e)
            RaiseEvent KeyUp(kc, sh)
            MyBase.OnKeyUp(e)
        End Sub

        Public Sub SetFocus()
            VB6ControlHelper.SetFocus(Me)
        End Sub

        Public Property SelStart As Integer
            Get
                Return SelectionStart
            End Get
            Set(value As Integer)
                SelectionStart = value
            End Set
        End Property

        Public Property SelLength As Integer
            Get
                Return SelectionLength
            End Get
            Set(value As Integer)
                SelectionLength = value
            End Set
        End Property
    End Class

    Public Class VB6CommandButton
        Inherits Button
        Private mPicture, mDisabled As Image

        Public Property Picture As Image
            Get
                Return mPicture
            End Get
            Set(value As Image)
                mPicture = value
                ShowPicture()
            End Set
        End Property

        Public Property DisabledPicture As Image
            Get
                Return mDisabled
            End Get
            Set(value As Image)
                mDisabled = value
                ShowPicture()
            End Set
        End Property

        Private Sub ShowPicture()
            ' The picture shows whatever the button style. VB6 draws Picture and DisabledPicture
            ' only when Style is Graphical.
            Image = If(Not Enabled AndAlso mDisabled IsNot Nothing, mDisabled, mPicture)
        End Sub

        Protected Overrides Sub OnEnabledChanged(e As EventArgs)
            MyBase.OnEnabledChanged(e)
            ShowPicture()
        End Sub

        Public Sub SetFocus()
            VB6ControlHelper.SetFocus(Me)
        End Sub
    End Class

    Public Class VB6OptionButton
        Inherits RadioButton

        Public Shadows Event Click()

        Public Property Value As Boolean
            Get
                Return Checked
            End Get
            Set(value As Boolean)
                Checked = value
            End Set
        End Property

        Protected Overrides Sub OnCheckedChanged(e As EventArgs)
            MyBase.OnCheckedChanged(e)
            If Checked AndAlso Not VB6Form.Initializing Then RaiseEvent Click()
        End Sub

        Public Sub SetFocus()
            VB6ControlHelper.SetFocus(Me)
        End Sub
    End Class

    Public Class VB6CheckBox
        Inherits CheckBox

        Public Shadows Event Click()

        Public Property Value As VBRUN.CheckBoxConstants
            Get
                Return CType(CheckState, VBRUN.CheckBoxConstants)
            End Get
            Set(value As VBRUN.CheckBoxConstants)
                ' Any value other than 0 and 2 gives Checked here. VB6 accepts only 0, 1 and 2 and
                ' raises error 380 for any other value.
                CheckState = If(value = 0, CheckState.Unchecked, If(value = 2, CheckState.Indeterminate, CheckState.Checked))
            End Set
        End Property

        Protected Overrides Sub OnCheckStateChanged(e As EventArgs)
            MyBase.OnCheckStateChanged(e)
            If Not VB6Form.Initializing Then RaiseEvent Click()
        End Sub

        Public Sub SetFocus()
            VB6ControlHelper.SetFocus(Me)
        End Sub
    End Class

    Public Class VB6Frame
        Inherits GroupBox
    End Class

    Public Class VB6FrameNoBorder
        Inherits Panel
    End Class

    Public Class VB6PictureBox
        Inherits PictureBox
        Implements ISupportInitialize

        Public Shadows Property BorderStyle As VB6BorderStyleConstants
            Get
                Return If(MyBase.BorderStyle = Windows.Forms.BorderStyle.None, VB6BorderStyleConstants.None, VB6BorderStyleConstants.FixedSingle)
            End Get
            Set(value As VB6BorderStyleConstants)
                MyBase.BorderStyle = BorderOf(value)
            End Set
        End Property

        Private Sub BeginInit6() Implements ISupportInitialize.BeginInit
        End Sub

        Private Sub EndInit6() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class VB6ComboBox
        Inherits ComboBox

        Public Shadows Event Click()
        Private mNewIndex As Integer = -1

        Protected Overrides Sub OnSelectedIndexChanged(e As EventArgs)
            MyBase.OnSelectedIndexChanged(e)
            If Not VB6Form.Initializing Then RaiseEvent Click()
        End Sub

        Public Property Style As VBRUN.ComboBoxConstants
            Get
                Return If(DropDownStyle = ComboBoxStyle.DropDownList, VBRUN.ComboBoxConstants.vbComboDropdownList, If(DropDownStyle = ComboBoxStyle.Simple, VBRUN.ComboBoxConstants.vbComboSimple, VBRUN.ComboBoxConstants.vbComboDropdown))
            End Get
            Set(value As VBRUN.ComboBoxConstants)
                DropDownStyle = If(value = VBRUN.ComboBoxConstants.vbComboDropdownList, ComboBoxStyle.DropDownList, If(value = VBRUN.ComboBoxConstants.vbComboSimple, ComboBoxStyle.Simple, ComboBoxStyle.DropDown))
            End Set
        End Property

        Public Property ListIndex As Integer
            Get
                Return SelectedIndex
            End Get
            Set(value As Integer)
                SelectedIndex = value
            End Set
        End Property

        Public ReadOnly Property ListCount As Integer
            Get
                Return Items.Count
            End Get
        End Property

        Public ReadOnly Property NewIndex As Integer
            Get
                Return mNewIndex
            End Get
        End Property

        Public ReadOnly Property List(i As Integer) As String
            Get
                ' An index outside the list throws here. VB6 List returns an empty string instead,
                ' as for List(ListIndex) with nothing selected.
                Return ItemOf(Items, i).Text
            End Get
        End Property

        Public Property ItemData(i As Integer) As Integer
            Get
                Return ItemOf(Items, i).Data
            End Get
            Set(value As Integer)
                ItemOf(Items, i).Data = value
            End Set
        End Property

        Public Sub AddItem(item As String, Optional index As Object = Nothing)
            mNewIndex = ListAdd(Items, item, If(index Is Nothing, -1, CInt(index)))
        End Sub

        Public Sub Clear()
            Items.Clear()
            mNewIndex = -1
        End Sub
    End Class

    Public Class VB6ListBox
        Inherits ListBox

        Private mNewIndex As Integer = -1

        Public ReadOnly Property ListCount As Integer
            Get
                Return Items.Count
            End Get
        End Property

        Public ReadOnly Property NewIndex As Integer
            Get
                Return mNewIndex
            End Get
        End Property

        Public ReadOnly Property List(i As Integer) As String
            Get
                Return ItemOf(Items, i).Text
            End Get
        End Property

        Public Property ItemData(i As Integer) As Integer
            Get
                Return ItemOf(Items, i).Data
            End Get
            Set(value As Integer)
                ItemOf(Items, i).Data = value
            End Set
        End Property

        Public Property Selected(i As Integer) As Boolean
            Get
                Return GetSelected(i)
            End Get
            Set(value As Boolean)
                SetSelected(i, value)
            End Set
        End Property

        Public Sub AddItem(item As String, Optional index As Object = Nothing)
            mNewIndex = ListAdd(Items, item, If(index Is Nothing, -1, CInt(index)))
        End Sub

        Public Sub Clear()
            Items.Clear()
            mNewIndex = -1
        End Sub
    End Class
End Namespace

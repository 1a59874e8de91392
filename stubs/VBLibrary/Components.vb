' Stands in for the VB6 Menu, Toolbar (Buttons), StatusBar (Panels), ImageList, Timer and CommonDialog components.
Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows.Forms

Namespace VBLibrary
    Public Class VB6MainMenu
        Inherits MenuStrip
    End Class

    Public Class VB6Menu
        Inherits ToolStripMenuItem

        Public Property Caption As String
            Get
                Return Text
            End Get
            Set(value As String)
                Text = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Only Key and Enabled are kept here. The VB6 Button object also has Caption, Value, Visible,
    ''' ToolTipText and Image, which this stub lacks.
    ''' </summary>
    Public Class VB6Button
        Private ReadOnly mItem As ToolStripItem
        Private mKey As String = ""
        Private mEnabled As Boolean = True

        Public Sub New()
        End Sub

        Friend Sub New(item As ToolStripItem)
            mItem = item
            Dim tag = If(TryCast(item.Tag, String), "")
            For Each pair In tag.Split(ChrW(10))
                Dim kv = pair.Split(ChrW(13))
                If kv.Length = 2 AndAlso kv(0) = "Key" Then mKey = kv(1)
            Next
        End Sub

        Public Property Key As String
            Get
                Return mKey
            End Get
            Set(value As String)
                mKey = value
            End Set
        End Property

        Public Property Enabled As Boolean
            Get
                Return If(mItem Is Nothing, mEnabled, mItem.Enabled)
            End Get
            Set(value As Boolean)
                mEnabled = value
                If mItem IsNot Nothing Then mItem.Enabled = value
            End Set
        End Property
    End Class

    Public Class VB6Buttons
        Private ReadOnly mOwner As VB6Toolbar
        Friend Sub New(owner As VB6Toolbar)
            mOwner = owner
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return mOwner.ButtonList.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(index As Object) As VB6Button
            Get
                Dim list = mOwner.ButtonList
                If TypeOf index Is String Then
                    Dim b = list.Find(Function(x) String.Equals(x.Key, CStr(index), StringComparison.OrdinalIgnoreCase))
                    If b Is Nothing Then Err.Raise(35601, , "Element not found")
                    Return b
                End If
                Dim i = CInt(index)
                If i < 1 OrElse i > list.Count Then Err.Raise(35600, , "Index out of bounds")
                Return list(i - 1)
            End Get
        End Property
    End Class

    Public Class VB6Toolbar
        Inherits Control
        Implements ISupportInitialize

        Private WithEvents mStrip As ToolStrip
        Private ReadOnly mMap As New Dictionary(Of ToolStripItem, VB6Button)

        Public Event ButtonClick(ByVal Button As VB6Button)

        Public Property ImageList As VB6ImageList
        Public Property ButtonHeight As Single
        Public Property ButtonWidth As Single

        Public ReadOnly Property Buttons As VB6Buttons
            Get
                Return New VB6Buttons(Me)
            End Get
        End Property

        Public Property ToolStrip As ToolStrip
            Get
                Return mStrip
            End Get
            Set(value As ToolStrip)
                mStrip = value
            End Set
        End Property

        Friend ReadOnly Property ButtonList As List(Of VB6Button)
            Get
                Dim l As New List(Of VB6Button)
                If mStrip Is Nothing Then Return l
                For Each it As ToolStripItem In mStrip.Items
                    l.Add(ButtonOf(it))
                Next
                Return l
            End Get
        End Property

        Private Function ButtonOf(it As ToolStripItem) As VB6Button
            Dim b As VB6Button = Nothing
            If Not mMap.TryGetValue(it, b) Then
                b = New VB6Button(it)
                mMap(it) = b
            End If
            Return b
        End Function

        Private Sub mStrip_ItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles mStrip.ItemClicked
            RaiseEvent ButtonClick(ButtonOf(e.ClickedItem))
        End Sub

        Private Sub BeginInit6() Implements ISupportInitialize.BeginInit
        End Sub

        Private Sub EndInit6() Implements ISupportInitialize.EndInit
            ' The host control hides itself once initialized, so only the ToolStrip set through
            ' the ToolStrip property shows. A VB6 Toolbar control is itself the visible bar.
            Visible = False
        End Sub
    End Class

    Public Class VB6StatusBar
        Inherits Control
        Implements ISupportInitialize

        Public Property StatusStrip As StatusStrip

        ' Panels are numbered from 1.
        Public ReadOnly Property Panels(i As Integer) As ToolStripItem
            Get
                Return StatusStrip.Items(i - 1)
            End Get
        End Property

        Private Sub BeginInit6() Implements ISupportInitialize.BeginInit
        End Sub

        Private Sub EndInit6() Implements ISupportInitialize.EndInit
            Visible = False
        End Sub
    End Class

    Public Class VB6ImageList
        Inherits Component
        Implements ISupportInitialize

        Public Property ImageList As ImageList
        Public Property MaskColor As Color
        Public Property Name As String
        Public Property Name6 As String
        Public Property ParentForm As Object

        Private Sub BeginInit6() Implements ISupportInitialize.BeginInit
        End Sub

        Private Sub EndInit6() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ' VB6 timer: enabled by default, stopped while Interval is 0.
    Public Class VB6Timer
        Inherits Timer

        Private mEnabled As Boolean = True
        Private mInterval As Integer

        Public Event Timer()
        Public Property Name6 As String
        Public Property ParentForm As Object

        Public Sub New()
        End Sub

        Public Sub New(container As IContainer)
            MyBase.New(container)
        End Sub

        Public Shadows Property Enabled As Boolean
            Get
                Return mEnabled
            End Get
            Set(value As Boolean)
                mEnabled = value
                Apply()
            End Set
        End Property

        Public Shadows Property Interval As Integer
            Get
                Return mInterval
            End Get
            Set(value As Integer)
                mInterval = value
                Apply()
            End Set
        End Property

        Private Sub Apply()
            If mInterval > 0 Then MyBase.Interval = mInterval
            MyBase.Enabled = mEnabled AndAlso mInterval > 0
        End Sub

        Protected Overrides Sub OnTick(e As EventArgs)
            MyBase.OnTick(e)
            RaiseEvent Timer()
        End Sub
    End Class

    Public Class VB6CommonDialog
        Inherits Component

        Public Property ColorDialog As ColorDialog
        Public Property FontDialog As FontDialog
        Public Property OpenFileDialog As OpenFileDialog
        Public Property PrintDialog As PrintDialog
        Public Property SaveFileDialog As SaveFileDialog
        Public Property FontSize As Single
        Public Property Name As String
        Public Property Name6 As String
        Public Property ParentForm As Object
        Public Property DialogTitle As String = ""
        Public Property CancelError As Boolean
        Public Property Filter As String = ""
        Public Property FileName As String = ""
        Public Property InitDir As String = ""

        ''' <summary>When set, answers Action in place of the window: the file name chosen, Nothing to cancel (for tests).</summary>
        Public Shared Property Responde As Func(Of VB6CommonDialog, String)

        ' Action 1 shows Open, 2 shows Save; a cancel raises 32755 when CancelError is set.
        Public Property Action As Short
            Get
                Return 0
            End Get
            Set(value As Short)
                Dim sNome As String = If(Responde Is Nothing, Mostra(value), Responde(Me))
                If sNome IsNot Nothing Then
                    FileName = sNome
                ElseIf CancelError Then
                    Err.Raise(32755, , "Cancel was selected.")
                End If
            End Set
        End Property

        Private Function Mostra(ByVal value As Short) As String
            ' Any Action other than 2 shows an Open dialog here. VB6 shows Color for 3, Font for
            ' 4, Printer for 5 and Help for 6.
            Using dlg As FileDialog = If(value = 2, CType(New SaveFileDialog(), FileDialog), New OpenFileDialog())
                dlg.Title = DialogTitle
                dlg.Filter = Filter
                dlg.FileName = FileName
                dlg.InitialDirectory = InitDir
                Return If(dlg.ShowDialog(TryCast(ParentForm, IWin32Window)) = DialogResult.OK, dlg.FileName, Nothing)
            End Using
        End Function
    End Class
End Namespace

' Stands in for the VB6 Form and MDIForm runtime (load/unload events, MDI children, control arrays) of the migrated forms.
Imports System.Windows.Forms
Imports System.Reflection

Namespace VBLibrary
    ''' <summary>
    ''' Imitates VB6 form lifetime on a WinForms Form. Load6 or Show adds the form to the shared
    ''' LoadedForms list, and Unload6 or closing raises QueryUnload then Unload, where a cancel from
    ''' either keeps it loaded. Style properties set while ObjectIsInitializing is True are held and
    ''' applied when it turns False, which also wires control-array handlers. MDIChild forms attach
    ''' to the last VB6MdiForm constructed unless shown modally.
    ''' </summary>
    Public Class VB6Form
        Inherits Form

        Friend Shared ReadOnly LoadedForms As New List(Of VB6Form)
        Private Shared initDepth As Integer
        Private mInit As Boolean
        Private mLoaded As Boolean
        Private mUnloading As Boolean
        Private mModal As Boolean
        Private mBorderStyle As VBRUN.FormBorderStyleConstants?
        Private mMaxButton, mMinButton As Boolean?
        Private mMousePointer As VBRUN.MousePointerConstants
        Private mToolTip As ToolTip

        Public Event QueryUnload(ByRef Cancel As Short, ByRef UnloadMode As Short)
        Public Event Unload(ByRef Cancel As Short)

        Public Sub New()
            VisualBasic6_Support.Win32Support.WatchInput()
        End Sub

        Public Property MDIChild As Boolean
        Public Property HelpContextID As Integer

        Protected Overridable Sub InitializeComponents()
        End Sub

        Friend Shared ReadOnly Property Initializing As Boolean
            Get
                Return initDepth > 0
            End Get
        End Property

        Public Property ObjectIsInitializing As Boolean
            Get
                Return mInit
            End Get
            Set(value As Boolean)
                If value = mInit Then Return
                mInit = value
                initDepth += If(value, 1, -1)
                If Not value Then
                    ApplyVB6Style()
                    WireControlArrays()
                End If
            End Set
        End Property

        ' Applies only what the designer set through the VB6 properties.
        Private Sub ApplyVB6Style()
            If mMaxButton.HasValue Then MaximizeBox = mMaxButton.Value
            If mMinButton.HasValue Then MinimizeBox = mMinButton.Value
            If Not mBorderStyle.HasValue Then Return
            Select Case mBorderStyle.Value
                Case VBRUN.FormBorderStyleConstants.vbBSNone : FormBorderStyle = Windows.Forms.FormBorderStyle.None
                Case VBRUN.FormBorderStyleConstants.vbFixedSingle : FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
                Case VBRUN.FormBorderStyleConstants.vbFixedDialog : FormBorderStyle = Windows.Forms.FormBorderStyle.FixedDialog
                Case Else : FormBorderStyle = Windows.Forms.FormBorderStyle.Sizable
            End Select
        End Sub

        Private Sub WireControlArrays()
            Dim t As Type = Me.GetType()
            Do While t IsNot Nothing AndAlso t IsNot GetType(VB6Form)
                For Each f As FieldInfo In t.GetFields(BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.DeclaredOnly)
                    Dim arr = TryCast(f.GetValue(Me), IVB6ControlArray)
                    If arr IsNot Nothing Then arr.Wire(Me, f.Name.TrimStart("_"c))
                Next
                t = t.BaseType
            Loop
        End Sub

        Public Property BorderStyle As VBRUN.FormBorderStyleConstants
            Get
                Return If(mBorderStyle, VBRUN.FormBorderStyleConstants.vbSizable)
            End Get
            Set(value As VBRUN.FormBorderStyleConstants)
                mBorderStyle = value
                If Not mInit Then ApplyVB6Style()
            End Set
        End Property

        Public Property MaxButton As Boolean
            Get
                Return MaximizeBox
            End Get
            Set(value As Boolean)
                mMaxButton = value
                If Not mInit Then MaximizeBox = value
            End Set
        End Property

        Public Property MinButton As Boolean
            Get
                Return MinimizeBox
            End Get
            Set(value As Boolean)
                mMinButton = value
                If Not mInit Then MinimizeBox = value
            End Set
        End Property

        ' VB6 form positions are in twips.
        Public Shadows Property Top As Integer
            Get
                ' A fixed 15 twips per pixel is used, whereas VB6 takes the ratio from the display
                ' DPI, so values differ above 96 DPI.
                Return MyBase.Top * 15
            End Get
            Set(value As Integer)
                MyBase.Top = value \ 15
            End Set
        End Property

        Public Shadows Property Left As Integer
            Get
                Return MyBase.Left * 15
            End Get
            Set(value As Integer)
                MyBase.Left = value \ 15
            End Set
        End Property

        Public Property Caption As String
            Get
                Return Text
            End Get
            Set(value As String)
                Text = value
            End Set
        End Property

        Public Property MousePointer As VBRUN.MousePointerConstants
            Get
                Return mMousePointer
            End Get
            Set(value As VBRUN.MousePointerConstants)
                mMousePointer = value
                Cursor = If(value = VBRUN.MousePointerConstants.vbHourglass, Cursors.WaitCursor, Cursors.Default)
                ' Only vbHourglass changes the pointer, and it also sets the application-wide wait
                ' cursor, while VB6 Form.MousePointer affects this form alone.
                Application.UseWaitCursor = (value = VBRUN.MousePointerConstants.vbHourglass)
            End Set
        End Property

        Public ReadOnly Property ToolTip1 As ToolTip
            Get
                If mToolTip Is Nothing Then mToolTip = New ToolTip()
                Return mToolTip
            End Get
        End Property

        Public Function Controls6(name As String) As Object
            Dim found = Controls.Find(name, True)
            Return If(found.Length > 0, found(0), Nothing)
        End Function

        Private Sub AttachMdi(modal As Boolean)
            If modal Then
                If MdiParent IsNot Nothing Then MdiParent = Nothing
            ElseIf MDIChild AndAlso MdiParent Is Nothing AndAlso Not (TypeOf Me Is VB6MdiForm) Then
                Dim mdi = VB6MdiForm.Instance
                If mdi IsNot Nothing AndAlso Not mdi.IsDisposed Then MdiParent = mdi
            End If
        End Sub

        Friend Sub Load6(Optional modal As Boolean = False)
            AttachMdi(modal)
            If Not mLoaded Then OnLoad(EventArgs.Empty)
        End Sub

        Protected Overrides Sub OnLoad(e As EventArgs)
            If mLoaded Then Return
            mLoaded = True
            mUnloading = False
            If Not LoadedForms.Contains(Me) Then LoadedForms.Add(Me)
            MyBase.OnLoad(e)
        End Sub

        Public Overloads Sub Show(Modal As Object, Optional OwnerForm As Object = Nothing)
            If CInt(Modal) = 1 Then
                Load6(True)
                mModal = True
                Try
                    ShowDialog(TryCast(OwnerForm, IWin32Window))
                Finally
                    mModal = False
                End Try
            Else
                Load6()
                If OwnerForm IsNot Nothing AndAlso MdiParent Is Nothing Then Owner = TryCast(OwnerForm, Form)
                Show()
                Activate()
            End If
        End Sub

        Protected Overrides Sub SetVisibleCore(value As Boolean)
            If value AndAlso Not mModal Then AttachMdi(False)
            Try
                MyBase.SetVisibleCore(value)
            Catch ex As ObjectDisposedException When IsDisposed
                ' Unloaded in its own Load: as in VB6, nothing is shown (a start form so ends the program quietly).
                Return
            End Try
            If value AndAlso mModal Then Enabled = True
        End Sub

        ' Raises QueryUnload and Unload; True when a handler cancelled.
        Friend Function RaiseUnload(mode As Short) As Boolean
            Dim cancel As Short = 0
            RaiseEvent QueryUnload(cancel, mode)
            If cancel <> 0 Then Return True
            RaiseEvent Unload(cancel)
            If cancel <> 0 Then Return True
            mLoaded = False
            LoadedForms.Remove(Me)
            Return False
        End Function

        Friend Sub Unload6()
            If Not mLoaded Then Return
            If RaiseUnload(1) Then Return
            mUnloading = True
            If IsHandleCreated Then Close() Else Dispose()
        End Sub

        Protected Overrides Sub OnFormClosing(e As FormClosingEventArgs)
            If Not mUnloading AndAlso mLoaded AndAlso Not e.Cancel Then
                ' Windows shutdown and Task Manager closes report mode 0 here, while VB6 gives
                ' them their own UnloadMode values.
                Dim mode As Short = If(e.CloseReason = CloseReason.MdiFormClosing, 4S, If(e.CloseReason = CloseReason.ApplicationExitCall, 3S, 0S))
                If RaiseUnload(mode) Then e.Cancel = True
            End If
            mUnloading = False
            MyBase.OnFormClosing(e)
            If e.Cancel AndAlso Not mLoaded Then
                mLoaded = True
                LoadedForms.Add(Me)
            End If
        End Sub

        Protected Overrides Sub Dispose(disposing As Boolean)
            If mInit Then initDepth -= 1
            mInit = False
            LoadedForms.Remove(Me)
            MyBase.Dispose(disposing)
        End Sub

        Protected Overrides Sub OnFormClosed(e As FormClosedEventArgs)
            mLoaded = False
            LoadedForms.Remove(Me)
            MyBase.OnFormClosed(e)
        End Sub
    End Class

    Public Class VB6MdiForm
        Inherits VB6Form

        Friend Shared Instance As VB6MdiForm

        Public Sub New()
            IsMdiContainer = True
            Instance = Me
        End Sub
    End Class
End Namespace

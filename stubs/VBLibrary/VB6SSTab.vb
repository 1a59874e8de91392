' Stands in for the SSTab control on a TabControl: Tab, TabCaption, TabEnabled (blocks only the user) and Click(PreviousTab).
Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows.Forms

Namespace VBLibrary
    Public Class VB6SSTab
        Inherits TabControl
        Implements ISupportInitialize

        Private ReadOnly mDisabled As New HashSet(Of Integer)
        Private mPrev As Integer
        Private mByCode As Boolean
        Private ReadOnly mCaption As VB6Indexer(Of String)
        Private ReadOnly mEnabled As VB6Indexer(Of Boolean)

        Public Shadows Event Click(ByRef PreviousTab As Short)

        Public Property TabCaptionAlignment As StringAlignment
        ''' <summary>
        ''' Only stored in this stub; the real SSTab's TabMaxWidth sets the widest a tab may grow,
        ''' while here the TabControl's tab sizes never change.
        ''' </summary>
        Public Property TabMaxWidth As Single
        Public Property HelpContextID As Integer

        Public Sub New()
            mCaption = New VB6Indexer(Of String)(Function(i) TabPages(i).Text, AddressOf set_TabCaption)
            mEnabled = New VB6Indexer(Of Boolean)(Function(i) Not mDisabled.Contains(i), AddressOf set_TabEnabled)
        End Sub

        Public Property Tab As Short
            Get
                Return CShort(SelectedIndex)
            End Get
            Set(value As Short)
                mByCode = True
                Try
                    SelectedIndex = value
                Finally
                    mByCode = False
                End Try
            End Set
        End Property

        Public ReadOnly Property TabCaption As VB6Indexer(Of String)
            Get
                Return mCaption
            End Get
        End Property

        Public Sub set_TabCaption(i As Integer, value As String)
            TabPages(i).Text = value
        End Sub

        Public ReadOnly Property TabEnabled As VB6Indexer(Of Boolean)
            Get
                Return mEnabled
            End Get
        End Property

        Public Sub set_TabEnabled(i As Integer, value As Boolean)
            If value Then mDisabled.Remove(i) Else mDisabled.Add(i)
            TabPages(i).ForeColor = If(value, SystemColors.ControlText, SystemColors.GrayText)
        End Sub

        Protected Overrides Sub OnSelecting(e As TabControlCancelEventArgs)
            If Not mByCode AndAlso mDisabled.Contains(e.TabPageIndex) Then e.Cancel = True
            MyBase.OnSelecting(e)
        End Sub

        Protected Overrides Sub OnSelectedIndexChanged(e As EventArgs)
            MyBase.OnSelectedIndexChanged(e)
            Dim prev = CShort(mPrev)
            If SelectedIndex = mPrev OrElse SelectedIndex < 0 Then Return
            mPrev = SelectedIndex
            If Not VB6Form.Initializing Then RaiseEvent Click(prev)
        End Sub

        Private Sub BeginInit6() Implements ISupportInitialize.BeginInit
        End Sub

        Private Sub EndInit6() Implements ISupportInitialize.EndInit
        End Sub
    End Class
End Namespace

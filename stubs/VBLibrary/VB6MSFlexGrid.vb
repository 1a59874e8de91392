' Stands in for the MSFlexGrid control on a DataGridView: VB6 Rows/Cols with a fixed header row 0, current cell Row/Col, twips sizes.
Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows.Forms

Namespace VBLibrary
    ''' <summary>
    ''' Builds an MSFlexGrid-like grid on a DataGridView: Rows and Cols resize it, and row 0 is
    ''' shaded and frozen as a header. Row, Col, RowSel and ColSel live in fields that ShowSelection
    ''' pushes to the current cell, while OnCurrentCellChanged pulls user moves back, with mSyncing
    ''' stopping each from re-triggering the other. VB6Indexer lets ColWidth(i) and ColAlignment(i)
    ''' be read and assigned through getter and setter delegates.
    ''' </summary>
    Public Class VB6Indexer(Of V)
        Private ReadOnly getter As Func(Of Integer, V)
        Private ReadOnly setter As Action(Of Integer, V)
        Friend Sub New(g As Func(Of Integer, V), s As Action(Of Integer, V))
            getter = g
            setter = s
        End Sub
        Default Public Property Item(i As Integer) As V
            Get
                Return getter(i)
            End Get
            Set(value As V)
                setter(i, value)
            End Set
        End Property
    End Class

    Public Class VB6MSFlexGrid
        Inherits DataGridView
        Implements ISupportInitialize

        Private Const TPP As Integer = 15
        Private mRow, mCol, mRowSel, mColSel As Integer
        ''' <summary>
        ''' There is always exactly one fixed row and no FixedRows property, whereas MSFlexGrid lets
        ''' the count be set, 0 included.
        ''' </summary>
        Private Const mFixedRows As Integer = 1
        Private mSyncing As Boolean
        Private ReadOnly mColWidth As VB6Indexer(Of Integer)
        Private ReadOnly mColAlign As VB6Indexer(Of MSFlexGridLib.AlignmentSettings)

        Public Event DblClick()

        Public Sub New()
            AllowUserToAddRows = False
            AllowUserToDeleteRows = False
            AllowUserToResizeRows = False
            Me.ReadOnly = True
            ColumnHeadersVisible = False
            RowHeadersVisible = False
            MultiSelect = False
            MyBase.SelectionMode = DataGridViewSelectionMode.FullRowSelect
            RowTemplate.Height = 20
            MyBase.BackgroundColor = SystemColors.AppWorkspace
            mColWidth = New VB6Indexer(Of Integer)(Function(i) Columns(i).Width * TPP, AddressOf set_ColWidth)
            mColAlign = New VB6Indexer(Of MSFlexGridLib.AlignmentSettings)(AddressOf GetAlign, AddressOf set_ColAlignment)
            ColumnCount = 2
            Rows = 2
        End Sub

        Public Shadows Property Rows As Integer
            Get
                Return MyBase.Rows.Count
            End Get
            Set(value As Integer)
                If ColumnCount = 0 Then ColumnCount = 1
                Dim n = MyBase.Rows.Count
                mSyncing = True
                If value < n Then
                    For i = n - 1 To value Step -1
                        MyBase.Rows.RemoveAt(i)
                    Next
                ElseIf value > n Then
                    MyBase.Rows.Add(value - n)
                End If
                mSyncing = False
                StyleFixedRows()
                If mRow >= value Then mRow = Math.Max(value - 1, 0)
                If mRowSel >= value Then mRowSel = mRow
            End Set
        End Property

        Public Property Cols As Integer
            Get
                Return ColumnCount
            End Get
            Set(value As Integer)
                mSyncing = True
                ColumnCount = value
                For Each c As DataGridViewColumn In Columns
                    c.SortMode = DataGridViewColumnSortMode.NotSortable
                Next
                mSyncing = False
                If mCol >= value Then mCol = Math.Max(value - 1, 0)
                If mColSel >= value Then mColSel = mCol
            End Set
        End Property

        ''' <summary>
        ''' FixedCols is only stored: no column is frozen or shaded, unlike MSFlexGrid's fixed
        ''' columns.
        ''' </summary>
        Public Property FixedCols As Integer

        Private Sub StyleFixedRows()
            For i = 0 To Math.Min(mFixedRows, MyBase.Rows.Count) - 1
                With MyBase.Rows(i)
                    .DefaultCellStyle.BackColor = SystemColors.Control
                    .DefaultCellStyle.SelectionBackColor = SystemColors.Control
                    .DefaultCellStyle.SelectionForeColor = SystemColors.ControlText
                    .Frozen = True
                End With
            Next
        End Sub

        Public Property Row As Integer
            Get
                Return mRow
            End Get
            Set(value As Integer)
                If value < 0 OrElse value >= Rows Then Err.Raise(30009, , "Invalid Row value")
                mRow = value
                mRowSel = value
                ShowSelection()
            End Set
        End Property

        Public Property Col As Integer
            Get
                Return mCol
            End Get
            Set(value As Integer)
                If value < 0 OrElse value >= Cols Then Err.Raise(30010, , "Invalid Col value")
                mCol = value
                mColSel = value
            End Set
        End Property

        Public Property RowSel As Integer
            Get
                Return mRowSel
            End Get
            Set(value As Integer)
                mRowSel = value
                ShowSelection()
            End Set
        End Property

        Public Property ColSel As Integer
            Get
                Return mColSel
            End Get
            Set(value As Integer)
                mColSel = value
                ShowSelection()
            End Set
        End Property

        Private Sub ShowSelection()
            If mSyncing OrElse mRow < mFixedRows OrElse mRow >= MyBase.Rows.Count OrElse ColumnCount = 0 Then Return
            mSyncing = True
            Try
                Dim c = Math.Min(Math.Max(mCol, 0), ColumnCount - 1)
                If Columns(c).Visible AndAlso (CurrentCell Is Nothing OrElse CurrentCell.RowIndex <> mRow) Then CurrentCell = MyBase.Rows(mRow).Cells(c)
                If Not MyBase.Rows(mRow).Selected Then
                    ClearSelection()
                    MyBase.Rows(mRow).Selected = True
                End If
            Catch ex As InvalidOperationException
            Finally
                mSyncing = False
            End Try
        End Sub

        Protected Overrides Sub OnCurrentCellChanged(e As EventArgs)
            MyBase.OnCurrentCellChanged(e)
            If mSyncing OrElse CurrentCell Is Nothing OrElse CurrentCell.RowIndex < mFixedRows Then Return
            mRow = CurrentCell.RowIndex
            mCol = CurrentCell.ColumnIndex
            mRowSel = mRow
            mColSel = mCol
        End Sub

        ' As in VB6, the clicked cell becomes Row and Col before Click, even when it was already the current cell.
        Protected Overrides Sub OnCellMouseDown(e As DataGridViewCellMouseEventArgs)
            MyBase.OnCellMouseDown(e)
            If e.RowIndex < mFixedRows OrElse e.ColumnIndex < 0 Then Return
            Col = e.ColumnIndex
            Row = e.RowIndex
        End Sub

        ' Mono draws grid text with "&" as a mnemonic prefix; doubling it shows the text as it is.
        Protected Overrides Sub OnCellFormatting(e As DataGridViewCellFormattingEventArgs)
            MyBase.OnCellFormatting(e)
            If Type.GetType("Mono.Runtime") IsNot Nothing AndAlso TypeOf e.Value Is String AndAlso CStr(e.Value).Contains("&") Then
                e.Value = CStr(e.Value).Replace("&", "&&")
                e.FormattingApplied = True
            End If
        End Sub

        Protected Overrides Sub OnDoubleClick(e As EventArgs)
            MyBase.OnDoubleClick(e)
            RaiseEvent DblClick()
        End Sub

        Public Shadows Property Text As String
            Get
                Return TextMatrix(mRow, mCol)
            End Get
            Set(value As String)
                TextMatrix(mRow, mCol) = value
            End Set
        End Property

        Public Property TextMatrix(r As Integer, c As Integer) As String
            Get
                Dim v = MyBase.Rows(r).Cells(c).Value
                Return If(v Is Nothing, "", CStr(v))
            End Get
            Set(value As String)
                MyBase.Rows(r).Cells(c).Value = value
            End Set
        End Property

        Public ReadOnly Property ColWidth As VB6Indexer(Of Integer)
            Get
                Return mColWidth
            End Get
        End Property

        Public Sub set_ColWidth(i As Integer, value As Integer)
            Dim c = Columns(i)
            If value < 0 Then value = 1200
            c.Visible = value > 0
            If value > 0 Then c.Width = Math.Max(value \ TPP, c.MinimumWidth)
        End Sub

        Public ReadOnly Property ColAlignment As VB6Indexer(Of MSFlexGridLib.AlignmentSettings)
            Get
                Return mColAlign
            End Get
        End Property

        Private Function GetAlign(i As Integer) As MSFlexGridLib.AlignmentSettings
            Dim a = CInt(Columns(i).DefaultCellStyle.Alignment)
            Dim h = If(a And &H111, 0, If(a And &H222, 1, 2))
            Dim v = If(a < &H10, 0, If(a < &H100, 1, 2))
            Return CType(h * 3 + v, MSFlexGridLib.AlignmentSettings)
        End Function

        Public Sub set_ColAlignment(i As Integer, value As MSFlexGridLib.AlignmentSettings)
            Dim n = CInt(value)
            ' flexAlignGeneral becomes left-center here, while MSFlexGrid under it aligns text
            ' left and numbers right.
            If n = 9 Then n = 1
            Columns(i).DefaultCellStyle.Alignment = CType(1 << ((n Mod 3) * 4 + (n \ 3)), DataGridViewContentAlignment)
        End Sub

        Public Shadows Property Width As Integer
            Get
                ' A fixed 15 twips per pixel is used, unlike VB6, which follows the display DPI.
                Return MyBase.Width * TPP
            End Get
            Set(value As Integer)
                MyBase.Width = value \ TPP
            End Set
        End Property

        Public Shadows Property Height As Integer
            Get
                Return MyBase.Height * TPP
            End Get
            Set(value As Integer)
                MyBase.Height = value \ TPP
            End Set
        End Property

        Public Shadows Property GridColor As Color
            Get
                Return MyBase.GridColor
            End Get
            Set(value As Color)
                If Not value.IsEmpty Then MyBase.GridColor = value
            End Set
        End Property

        Public Shadows Property SelectionMode As MSFlexGridLib.SelectionModeSettings
            Get
                Return If(MyBase.SelectionMode = DataGridViewSelectionMode.FullRowSelect, MSFlexGridLib.SelectionModeSettings.flexSelectionByRow, MSFlexGridLib.SelectionModeSettings.flexSelectionFree)
            End Get
            Set(value As MSFlexGridLib.SelectionModeSettings)
                MyBase.SelectionMode = If(value = MSFlexGridLib.SelectionModeSettings.flexSelectionByRow, DataGridViewSelectionMode.FullRowSelect, DataGridViewSelectionMode.CellSelect)
            End Set
        End Property

        Public Shadows Property ScrollBars As MSFlexGridLib.ScrollBarsSettings
            Get
                Return CType(MyBase.ScrollBars, MSFlexGridLib.ScrollBarsSettings)
            End Get
            Set(value As MSFlexGridLib.ScrollBarsSettings)
                MyBase.ScrollBars = CType(value, Windows.Forms.ScrollBars)
            End Set
        End Property

        Public Shadows Property BorderStyle As MSFlexGridLib.BorderStyleSettings
            Get
                Return If(MyBase.BorderStyle = Windows.Forms.BorderStyle.None, MSFlexGridLib.BorderStyleSettings.flexBorderNone, MSFlexGridLib.BorderStyleSettings.flexBorderSingle)
            End Get
            Set(value As MSFlexGridLib.BorderStyleSettings)
                MyBase.BorderStyle = If(value = MSFlexGridLib.BorderStyleSettings.flexBorderNone, Windows.Forms.BorderStyle.None, Windows.Forms.BorderStyle.FixedSingle)
            End Set
        End Property

        Public Property GridLines As MSFlexGridLib.GridLineSettings
            Get
                Return If(CellBorderStyle = DataGridViewCellBorderStyle.None, MSFlexGridLib.GridLineSettings.flexGridNone, MSFlexGridLib.GridLineSettings.flexGridFlat)
            End Get
            Set(value As MSFlexGridLib.GridLineSettings)
                CellBorderStyle = If(value = MSFlexGridLib.GridLineSettings.flexGridNone, DataGridViewCellBorderStyle.None, DataGridViewCellBorderStyle.Single)
            End Set
        End Property

        Public Property AllowUserResizing As MSFlexGridLib.AllowUserResizeSettings
            Get
                Return If(AllowUserToResizeColumns, MSFlexGridLib.AllowUserResizeSettings.flexResizeColumns, MSFlexGridLib.AllowUserResizeSettings.flexResizeNone)
            End Get
            Set(value As MSFlexGridLib.AllowUserResizeSettings)
                AllowUserToResizeColumns = value <> MSFlexGridLib.AllowUserResizeSettings.flexResizeNone
            End Set
        End Property

        ''' <summary>
        ''' These are only stored and change nothing on screen, whereas in MSFlexGrid, for example,
        ''' FormatString sets headers and widths and Redraw = False holds back painting.
        ''' </summary>
        Public Property AllowBigSelection As Boolean
        Public Property Appearance As MSFlexGridLib.AppearanceSettings
        Public Property BackColorBkg As Color
        Public Property BackColorFixed As Color
        Public Property BackColorSel As Color
        Public Property ForeColorFixed As Color
        Public Property ForeColorSel As Color
        Public Property FocusRect As MSFlexGridLib.FocusRectSettings
        Public Property FormatString As String
        Public Property GridColorFixed As Color
        Public Property GridLinesFixed As MSFlexGridLib.GridLineSettings
        Public Property GridLineWidth As Integer
        Public Property HighLight As MSFlexGridLib.HighLightSettings
        Public Property Redraw As Boolean = True
        Public Property HelpContextID As Integer

        Private Sub BeginInit6() Implements ISupportInitialize.BeginInit
        End Sub

        Private Sub EndInit6() Implements ISupportInitialize.EndInit
        End Sub
    End Class
End Namespace

' Stands in for the list window of the CR*80 pick lists (PL, CRMATR): a modal list of rows that the
' user can order by code or by name, search and pick from.
Imports System.Windows.Forms

Namespace CRLib80
    Public Class CRLista
        Inherits Form

        ''' <summary>When set, picks the row (index, -1 = cancel) in place of the window (for tests).</summary>
        Public Shared Property Escolha As Func(Of String, IList(Of String()), Integer)

        Private ReadOnly mLista As New ListView With {.View = View.Details, .FullRowSelect = True, .HideSelection = False, .MultiSelect = False, .Dock = DockStyle.Fill}
        Private ReadOnly mBusca As New TextBox With {.Width = 180}
        Private ReadOnly mPorNome As New RadioButton With {.Text = "Ordem alfabética", .AutoSize = True}
        Private ReadOnly mCarrega As Func(Of Boolean, IList(Of String()))
        Private mLinhas As IList(Of String())

        ''' <summary>Shows the rows of carrega(by name) and returns the row picked, or Nothing.</summary>
        Friend Shared Function Escolhe(ByVal sTitulo As String, ByVal colunas() As String, ByVal carrega As Func(Of Boolean, IList(Of String()))) As String()
            Dim linhas = carrega(False)
            If Escolha IsNot Nothing Then
                Dim i = Escolha(sTitulo, linhas)
                Return If(i >= 0 AndAlso i < linhas.Count, linhas(i), Nothing)
            End If
            Using f As New CRLista(sTitulo, colunas, carrega, linhas)
                If f.ShowDialog() <> DialogResult.OK OrElse f.mLista.SelectedIndices.Count = 0 Then Return Nothing
                Return f.mLinhas(f.mLista.SelectedIndices(0))
            End Using
        End Function

        Private Sub New(ByVal sTitulo As String, ByVal colunas() As String, ByVal carrega As Func(Of Boolean, IList(Of String())), ByVal linhas As IList(Of String()))
            Text = sTitulo
            mCarrega = carrega
            StartPosition = FormStartPosition.CenterScreen
            MinimizeBox = False : MaximizeBox = False : ShowInTaskbar = False
            Size = New Drawing.Size(560, 420)
            For Each c In colunas
                mLista.Columns.Add(c, If(mLista.Columns.Count = 1, 300, 100))
            Next
            Dim topo As New FlowLayoutPanel With {.Dock = DockStyle.Top, .Height = 30}
            Dim porCodigo As New RadioButton With {.Text = "Ordem por código", .AutoSize = True, .Checked = True}
            topo.Controls.AddRange(New Control() {New Label With {.Text = "Localizar:", .AutoSize = True, .Padding = New Padding(0, 5, 0, 0)}, mBusca, porCodigo, mPorNome})
            Dim rodape As New FlowLayoutPanel With {.Dock = DockStyle.Bottom, .Height = 34, .FlowDirection = FlowDirection.RightToLeft}
            Dim cancela As New Button With {.Text = "Cancelar", .DialogResult = DialogResult.Cancel}
            Dim ok As New Button With {.Text = "OK", .DialogResult = DialogResult.OK}
            rodape.Controls.AddRange(New Control() {cancela, ok})
            Controls.AddRange(New Control() {mLista, topo, rodape})
            AcceptButton = ok : CancelButton = cancela
            AddHandler mLista.DoubleClick, Sub() If mLista.SelectedIndices.Count > 0 Then DialogResult = DialogResult.OK
            AddHandler mPorNome.CheckedChanged, AddressOf Reordena
            AddHandler mBusca.TextChanged, AddressOf Localiza
            Mostra(linhas)
        End Sub

        Private Sub Mostra(ByVal linhas As IList(Of String()))
            mLinhas = linhas
            mLista.BeginUpdate()
            mLista.Items.Clear()
            For Each l In linhas
                mLista.Items.Add(New ListViewItem(l))
            Next
            mLista.EndUpdate()
            If linhas.Count > 0 Then mLista.Items(0).Selected = True
        End Sub

        Private Sub Reordena(ByVal sender As Object, ByVal e As EventArgs)
            Try
                Mostra(mCarrega(mPorNome.Checked))
                Localiza(Nothing, Nothing)
            Catch ex As Exception
                CRErro80.CRErro.Mostra(ex.Message, MsgBoxStyle.Critical, Text)
            End Try
        End Sub

        ' Selects the first row whose code or name starts with the text typed.
        Private Sub Localiza(ByVal sender As Object, ByVal e As EventArgs)
            If mBusca.Text = "" Then Exit Sub
            For i = 0 To mLinhas.Count - 1
                If mLinhas(i)(0).StartsWith(mBusca.Text, StringComparison.CurrentCultureIgnoreCase) OrElse mLinhas(i)(1).StartsWith(mBusca.Text, StringComparison.CurrentCultureIgnoreCase) Then
                    mLista.Items(i).Selected = True
                    mLista.EnsureVisible(i)
                    Exit Sub
                End If
            Next
        End Sub
    End Class
End Namespace

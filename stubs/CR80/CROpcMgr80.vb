' Stands in for the CROpcMgr80 component (module options manager): the options of each module kept
' in SIS_OPCAO_MODULO (NroModulo, NroOpcao, Descricao, Valor), the dialog that edits them
' (CRGerenciadorOpcoes.CR_Exibe) and their reader (CROpcoesModulo, the class of CR77Lib.oFAD).
Imports System.Windows.Forms

Namespace CROpcMgr80
    Public Class CRGerenciadorOpcoes
        Public CR_Conexao As ADODB.Connection
        Public CR_NroModulo As Short
        Public CR_NomeModulo As String = ""
        Public CR_ClasseBD As Short
        Public CR_UserNivel As Short
        Public CR_MostraTitulo As Boolean
        Public CR_NomeComputador As String = ""
        Public CR_UserID As String = ""
        Public CR_AuditAtiva As Boolean

        ''' <summary>True when the options of the module can be read.</summary>
        Public Function CR_Inicializa() As Boolean
            Try
                CRLib80.CRConexao.Executa(CR_Conexao, "SELECT COUNT(*) AS C FROM SIS_OPCAO_MODULO WHERE NroModulo = ?", CR_NroModulo).Close()
                Return True
            Catch ex As Exception
                CRErro80.CRErro.Mostra(ex.Message, MsgBoxStyle.Critical, "Opções do Módulo")
                Return False
            End Try
        End Function

        ''' <summary>Shows the module's options for editing; True when they were saved.</summary>
        Public Function CR_Exibe() As Boolean
            Dim grade As New DataGridView With {.Dock = DockStyle.Fill, .AllowUserToAddRows = False, .AllowUserToDeleteRows = False, .RowHeadersVisible = False, .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill}
            grade.Columns.Add("Opcao", "Nº") : grade.Columns.Add("Descricao", "Opção") : grade.Columns.Add("Valor", "Valor")
            grade.Columns(0).ReadOnly = True : grade.Columns(1).ReadOnly = True : grade.Columns(0).FillWeight = 15 : grade.Columns(2).FillWeight = 60
            Dim rs = CRLib80.CRConexao.Executa(CR_Conexao, "SELECT NroOpcao, Descricao, Valor FROM SIS_OPCAO_MODULO WHERE NroModulo = ? ORDER BY NroOpcao", CR_NroModulo)
            Do While Not rs.EOF
                grade.Rows.Add("" & rs.Fields("NroOpcao").Value, "" & rs.Fields("Descricao").Value, "" & rs.Fields("Valor").Value)
                rs.MoveNext()
            Loop
            rs.Close()
            Using f As New Form With {.Text = "Opções do Módulo - " & CR_NomeModulo, .Size = New Drawing.Size(560, 360), .StartPosition = FormStartPosition.CenterScreen, .MinimizeBox = False, .MaximizeBox = False, .ShowInTaskbar = False}
                Dim rodape As New FlowLayoutPanel With {.Dock = DockStyle.Bottom, .Height = 34, .FlowDirection = FlowDirection.RightToLeft}
                Dim cancela As New Button With {.Text = "Cancelar", .DialogResult = DialogResult.Cancel}
                Dim ok As New Button With {.Text = "OK", .DialogResult = DialogResult.OK}
                rodape.Controls.AddRange(New Control() {cancela, ok})
                f.Controls.AddRange(New Control() {grade, rodape})
                f.AcceptButton = ok : f.CancelButton = cancela
                If f.ShowDialog() <> DialogResult.OK Then Return False
                For Each r As DataGridViewRow In grade.Rows
                    CRLib80.CRConexao.Executa(CR_Conexao, "UPDATE SIS_OPCAO_MODULO SET Valor = ? WHERE NroModulo = ? AND NroOpcao = ?", "" & r.Cells(2).Value, CR_NroModulo, r.Cells(0).Value).Close()
                Next
            End Using
            If CR_AuditAtiva Then Call New CRAudit80.CRTrilhaAuditoria().CR_Registra("Opções do Módulo/Altera")
            Return True
        End Function
    End Class

    Public Class CROpcoesModulo
        ''' <summary>Puts option nOpcao of module nModulo in sValor ("" and False when there is none).</summary>
        Public Function CR_fGetOpcaoModulo(ByVal nModulo As Short, ByVal nOpcao As Short, ByRef sValor As String) As Boolean
            Dim rs = CRLib80.CRConexao.Executa(Nothing, "SELECT Valor FROM SIS_OPCAO_MODULO WHERE NroModulo = ? AND NroOpcao = ?", nModulo, nOpcao)
            CR_fGetOpcaoModulo = Not rs.EOF
            sValor = If(rs.EOF, "", "" & rs.Fields("Valor").Value)
            rs.Close()
        End Function
    End Class
End Namespace

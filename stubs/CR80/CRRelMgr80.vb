' Stands in for the CRRelMgr80 component, the driver of an outside report engine (a renderer): Action
' shows the report name, selection formula, formulas and sub-reports it was handed in a plain,
' modeless preview window and keeps them readable; no report file is read or written.
Imports System.Windows.Forms

Namespace CRRelMgr80
    Public Class CRSubRelatorio
        Public Nome As String = ""
        Public SeletionFormula As String = ""
    End Class

    Public Class CRGerenciadorRelatorios
        ''' <summary>False keeps Action from opening the preview window (for tests).</summary>
        Public Shared Property MostraPrevia As Boolean = True
        ''' <summary>The report of the last successful Action.</summary>
        Public Shared Property LastReport As CRGerenciadorRelatorios

        Public ReportFileName As String = ""
        Public SelectionFormula As String = ""
        Public SubreportToChange As String = ""
        Public WindowTitle As String = ""
        Public FonteDados As String = ""
        Public UserID As String = ""
        Public CodErro As Integer
        Public MsgErro As String = ""
        Public ReadOnly Formulas As New SortedDictionary(Of Integer, String)
        Public ReadOnly SubRelatorios As New List(Of CRSubRelatorio)

        Public Sub LogOnServer(ByVal sFonteDados As String, ByVal sUserID As String, ByVal sUserPWD As String)
            FonteDados = sFonteDados
            UserID = sUserID
        End Sub

        Public Sub SetFormula(ByVal sFormula As String, ByVal nPosicao As Integer)
            Formulas(nPosicao) = sFormula
        End Sub

        Public Sub ClearSubRelatorios()
            SubRelatorios.Clear()
        End Sub

        Public Sub AddSubRelatorio(ByVal oSubRel As CRSubRelatorio)
            SubRelatorios.Add(oSubRel)
        End Sub

        ''' <summary>Shows the report; False (with CodErro/MsgErro) when no report was named.</summary>
        Public Function Action(ByVal nAcao As Integer) As Boolean
            CodErro = 0 : MsgErro = ""
            If Trim(ReportFileName) = "" Then
                CodErro = 20504 : MsgErro = "Nome do relatório não informado."
                Return False
            End If
            LastReport = Me
            If MostraPrevia Then
                Dim s As New Text.StringBuilder
                s.AppendLine("Relatório: " & ReportFileName).AppendLine("Fonte de dados: " & FonteDados).AppendLine()
                s.AppendLine("Fórmula de seleção:").AppendLine(SelectionFormula).AppendLine().AppendLine("Fórmulas:")
                For Each f In Formulas
                    s.AppendLine(f.Key & ": " & f.Value)
                Next
                For Each r In SubRelatorios
                    s.AppendLine().AppendLine("Sub-relatório " & r.Nome & ":").AppendLine(r.SeletionFormula)
                Next
                Dim jan As New Form With {.Text = If(WindowTitle = "", "Visualização", WindowTitle), .Size = New Drawing.Size(640, 480), .StartPosition = FormStartPosition.CenterScreen}
                jan.Controls.Add(New TextBox With {.Multiline = True, .ReadOnly = True, .ScrollBars = ScrollBars.Both, .WordWrap = False, .Dock = DockStyle.Fill, .Text = s.ToString()})
                jan.Show()
            End If
            Return True
        End Function
    End Class
End Namespace

' Stands in for CRLib80 (CRBiblioteca): mask, text, number and date helpers.
Imports System.Globalization
Imports System.Windows.Forms

Namespace CRLib80
    Public Class CRBiblioteca
        ' The characters typed into a masked box, without literals or prompts ("25/12/2020" -> "25122020").
        Public Shared Function GetTextBoxValue(ByVal box As VBLibrary.VB6MaskEdBox) As String
            Dim p = CType(box, MaskedTextBox).MaskedTextProvider
            If p Is Nothing Then Return box.Text
            Dim sb As New Text.StringBuilder()
            For i = 0 To p.Length - 1
                If p.IsEditPosition(i) AndAlso Not p.IsAvailablePosition(i) Then sb.Append(p(i))
            Next
            Return sb.ToString()
        End Function

        ' Text for a $[ ] marker: Null becomes "" and ] is doubled (CR_Traduz escapes the quotes).
        Public Function CR_fCheckTexto(ByVal texto As Object) As String
            Return (If(IsDBNull(texto), "", CStr(texto)) & "").Replace("]", "]]")
        End Function

        ' A database number as text of the current culture ("1234,56"), Null as "".
        Public Function CR_fFormataValor(ByVal valor As Object) As String
            If valor Is Nothing OrElse IsDBNull(valor) OrElse CStr(valor) = "" Then Return ""
            Return CDbl(valor).ToString(CultureInfo.CurrentCulture)
        End Function

        ' A value as an SQL number ("1234.56").
        Public Function CR_fDesformatVlr(ByVal valor As Object) As String
            Return Convert.ToDouble(valor, CultureInfo.CurrentCulture).ToString(CultureInfo.InvariantCulture)
        End Function

        ' True for a real date written dd/mm/yyyy.
        Public Function CR_fIsDate(ByVal texto As String) As Boolean
            Dim d As Date
            Return Date.TryParseExact(If(texto, ""), "dd/MM/yyyy", CultureInfo.InvariantCulture, DateTimeStyles.None, d)
        End Function
    End Class
End Namespace

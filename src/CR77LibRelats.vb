''' <summary>
''' Report helpers of the module.
''' </summary>
Public Module CR77LibRelats

    ''' <summary>Gives the report preview its title.</summary>
    Public Sub CR_s77SetRPreviewDim(ByVal pRelat As CRRelMgr80.CRGerenciadorRelatorios, ByVal pTitulo As String)
        pRelat.WindowTitle = pTitulo
    End Sub

    ''' <summary>Opens the progress window (oProgresso), titled pTitulo, with the text pTexto at pValor percent.</summary>
    Public Function CR_fSetProgresso(ByVal pTitulo As String, ByVal pTipo As Short, ByVal pTexto As String, ByVal pTexto2 As String, ByVal pValor As Short) As Boolean
        oProgresso = New CRLib80.CRProgresso
        oProgresso.CR_Titulo = pTitulo
        oProgresso.CR_SetProgresso(pTexto, pValor)
        Return True
    End Function

End Module

''' <summary>
''' Configuration of the person selector (CRMATR) of the screens.
''' </summary>
Public Module CRLibMatric

    Public MATRIC As TD_Matric

    ''' <summary>Hands MATRIC, the connection and the company to the selector.</summary>
    Public Function CR_fStartMATRIC(ByVal pMatr As CRSelMat80.CRMATR) As Boolean
        With pMatr
            .CR_iDBConexao = HSIS.BDConexao
            .CR_iDBClasse = HSIS.BDClasse
            .CR_iCodEmpresa = HSIS.CodEmpresa
            .CR_iCadastro = MATRIC.Cadastro
            .CR_iPessoa = MATRIC.Pessoa
            .CR_iSituacao = MATRIC.Situacao
            .CR_iCandidato = MATRIC.Candidato
            .CR_iPermiteSelecao = MATRIC.PermiteSelecao
        End With
        Return Not HSIS.BDConexao Is Nothing
    End Function

End Module

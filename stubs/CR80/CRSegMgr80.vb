' Stands in for the CRSegMgr80 component (security manager): the user's grants per resource of the
' module (RecursoSistema, table SIS_PRIVILEGIO) and the user's access restriction per company
' (CRGerenciadorSeguranca, table SIS_RESTRICAO). A privilege string lists the digits of the levels
' granted: 1 execute (open), 2 update (include/alter/save), 3 delete, 4 read/print; e.g. "1234", "14".
Namespace CRSegMgr80
    Public Enum crEnumPrivilegios
        crExecutar = 1
        ' update
        CRPRIVEDICAO = 2
        crPrvPrmAltDes = 2
        crCRPRIVILEGIO_REVISAR_ALTERAR = 2
        crPrivAlterar = 2
        crPrivAlteracao = 2
        crPrivUpdate = 2
        plEdita = 2
        crPrivEdita = 2
        crPrivLibera = 2
        crePrivPodeEditar = 2
        crPrivConsult = 2
        CR_Edita = 2
        PodeEditar = 2
        crPODEALTERAR = 2
        CRPrvEditar = 2
        crPriv_Atualizacao = 2
        ' delete
        CRPRIVEXCLUSAO = 3
        crPrvMaxAltDes = 3
        crCRPRIVILEGIO_EXCLUIR = 3
        crPrivExcluir = 3
        crPrivDelete = 3
        plExclui = 3
        crPrivExclui = 3
        crePrivPodeExcluir = 3
        CR_Exclui = 3
        PodeExcluir = 3
        crPODEEXCLUIR = 3
        CRPrvExcluir = 3
        crPriv_Exclusao = 3
        ' read / print
        crImprimir = 4
        CRPRIVIMPRESSAO = 4
        crPrvRelExibe = 4
        crCRPRIVILEGIO_IMPRIMIR = 4
        crPrivImprimir = 4
        crPrivImprime = 4
        crPrivReport = 4
        plImprime = 4
        crPrivConsulta = 4
        crePrivPodeImprimir = 4
        PodeImprimir = 4
        crPODEIMPRIMIR = 4
        crPriv_Leitura = 4
    End Enum

    Public Enum crEnumModoBusca
        crBuscaTodos = 0
    End Enum

    Public Enum crEnumResultBusca
        crOK = 0
        crListaVazia = 1
        crFimLista = 2
    End Enum

    Public Enum crEnumRestricao
        crEnum_Nenhuma = 0
    End Enum

    ''' <summary>Walks the grants of CodUsuario in module NroModulo: BuscaRecurso, then BuscaProximo.</summary>
    Public Class RecursoSistema
        Public CustomID As String = ""
        Public NroModulo As Short
        Public CodUsuario As String = ""
        Public ItemID As String = ""
        Public PrivilegioIndividual As String = ""
        Public Retorno As crEnumResultBusca = crEnumResultBusca.crListaVazia
        Private mItens As New List(Of String())
        Private mPos As Integer

        Public Sub BuscaRecurso(ByVal Modo As crEnumModoBusca)
            mItens.Clear()
            Dim rs = CRLib80.CRConexao.Executa(Nothing, "SELECT CodRecurso, Privilegio FROM SIS_PRIVILEGIO WHERE CodUsuario = ? AND NroModulo = ? ORDER BY CodRecurso", CodUsuario, NroModulo)
            Do While Not rs.EOF
                mItens.Add(New String() {Trim("" & rs.Fields("CodRecurso").Value), Trim("" & rs.Fields("Privilegio").Value)})
                rs.MoveNext()
            Loop
            rs.Close()
            mPos = -1
            If mItens.Count = 0 Then
                ItemID = "" : PrivilegioIndividual = ""
                Retorno = crEnumResultBusca.crListaVazia
            Else
                BuscaProximo(Modo)
            End If
        End Sub

        Public Sub BuscaProximo(ByVal Modo As crEnumModoBusca)
            mPos += 1
            If mPos < mItens.Count Then
                ItemID = mItens(mPos)(0) : PrivilegioIndividual = mItens(mPos)(1)
                Retorno = crEnumResultBusca.crOK
            Else
                ItemID = "" : PrivilegioIndividual = ""
                Retorno = crEnumResultBusca.crFimLista
            End If
        End Sub
    End Class

    ''' <summary>The user's restriction: 0 (crEnum_Nenhuma) allows the "Global" scope of the reports.</summary>
    Public Class CRGerenciadorSeguranca
        Public CR_UserID As String = ""
        Public CR_Restricao As crEnumRestricao = crEnumRestricao.crEnum_Nenhuma

        ''' <summary>True when the privilege string grants level nNivel.</summary>
        Public Shared Function CR_fTemPrivilegio(ByVal sPrivilegio As String, ByVal nNivel As Integer) As Boolean
            Return nNivel > 0 AndAlso nNivel < 10 AndAlso InStr(sPrivilegio, CStr(nNivel)) > 0
        End Function

        ''' <summary>Reads the user's restriction for the company (none when no row) and keeps it in CR_Restricao.</summary>
        Public Function CR_TipoRestricao(ByVal sCodEmpresa As String) As crEnumRestricao
            Dim rs = CRLib80.CRConexao.Executa(Nothing, "SELECT TipoRestricao FROM SIS_RESTRICAO WHERE CodUsuario = ? AND CodEmpresa = ?", CR_UserID, sCodEmpresa)
            CR_Restricao = If(rs.EOF, crEnumRestricao.crEnum_Nenhuma, CType(CInt(0 & rs.Fields("TipoRestricao").Value), crEnumRestricao))
            rs.Close()
            Return CR_Restricao
        End Function
    End Class
End Namespace

' Maintains phase types through a two-column grid that lists every record and an edit tab that
' shows the selected one, with toolbar buttons to create, edit, delete and print. Exibe loads the
' form and calls sCarregaGrade, which reloads all records; if the form was opened in selection
' mode with a code, it also loads that record once through sCarregaObjeto. CRTBAR1_Clicado checks
' privileges, copies the text boxes into oTF and writes through oCadTF, then simulates a Cancel
' click so the screen clears and the grid reloads. The loaders set fLoading so the Change handlers
' ignore text they fill in themselves. In selection mode, choosing a row raises Selecao with oTF
' and closes the form.
Imports CRRelMgr80
Imports VBLibrary

Partial Friend Class f77CadTipoFase
   Inherits VBLibrary.VB6Form
	
  'Evento de saída da Tela
	Event Selecao(ByVal TipoFase As o77TipoFase)   'YY BANCO
	
  'Objeto de Acesso a Classe
  Private oCadTF As New o77CadTipoFase    'YY BANCO
  ''' <summary>
  ''' Current record. Selecao passes it out, and SALVA and EXCLUI fill it before writing.
  ''' sCarregaGrade and sCarregaObjeto both overwrite it.
  ''' </summary>
  Private oTF As New o77TipoFase    'YY BANCO

   ''' <summary>
   ''' Form_Load replaces this instance with a new one before setting up the report preview.
   ''' </summary>
   Private Report1 As New CRRelMgr80.CRGerenciadorRelatorios
   Private oAudit As New CRAudit80.CRTrilhaAuditoria
	
	'Constante com o indentificador da Tela - Desenvolve Privilégio
  Private sUsrPrivInd As String = ""
	
	'Status de inserçao da grade ou edição
	Private fLoading As Boolean
	''' <summary>
	''' Decides whether SALVA inserts or updates. INCLUI sets it, and EDITA and CANCELA clear it.
	''' </summary>
	Private fInclusao As Boolean
	
	'Indica se está no modo só exibição(acesso tipo RELAT/EXIBE)
	Private fModoExibe As Boolean
   ''' <summary>
   ''' Stays set for the life of the form, whereas fModoExibe is cleared after the first grid load
   ''' that preselects a row.
   ''' </summary>
   Private fModoSelecao As Boolean
	
  ''' <summary>
  ''' Code of the current record. Clicking the header or an empty row sets it to -1.
  ''' </summary>
  Private iCodigo As Short

   <System.Diagnostics.DebuggerNonUserCode()> _
   Public Sub New()
      MyBase.New()
      InitializeComponents()
   End Sub

   <System.Diagnostics.DebuggerNonUserCode()> _
   Protected Overrides Sub InitializeComponents()
      Me.ObjectIsInitializing = True
      InitializeComponent()
      Me.ObjectIsInitializing = False
   End Sub
	
   Public Sub MostraTituloTBar(ByVal Mostra As Boolean)

      CRTBAR1.CR_MostraTitulo(Mostra)

   End Sub
	
   ''' <summary>
   ''' Load6 must run first so that Form_Load connects oCadTF and PL1 to the database before
   ''' sCarregaGrade reads from it. fModoExibe copies ModoSelecao, so pCodigo is preselected only in
   ''' selection mode.
   ''' </summary>
   Public Overloads Sub Exibe(ByVal ModoSelecao As Boolean, ByVal pCodigo As Short)

      VB6Methods.Load6(Me)

      'ADOTA TBAR padrão a definir no SISTEMA / PONTUAIS
      CRTBAR1.CR_MostraTitulo(HSIS.MostraTituloTBar)
      CRTBAR1.CR_ModeloNovo = True

      CRTBAR1.CR_PermiteSelecao = ModoSelecao
		fModoSelecao = ModoSelecao
			
		' CANCELA and a click on an empty grid row restore this same pattern, so it is the
		' toolbar's idle state.
		CRTBAR1.CR_SetBarra("1222221")

      fModoExibe = ModoSelecao

      iCodigo = pCodigo

      With grGrid
         .Cols = 2
         .Row = 0
         .Col = 0
         .ColAlignment(0) = 7
         .ColWidth(0) = 950
         .Text = "Cód."
         .Col = 1
         .ColAlignment(1) = 2
         ' Column 1 takes the rest of the width, so the two columns together are 315 units
         ' narrower than the grid.
         .ColWidth(1) = .Width - 1265
         .Text = "Denominação"
      End With

      sCarregaGrade()

      Me.Show(0, Nothing)

   End Sub

   ''' <summary>
   ''' Opens the instance picklist. The chosen value comes back through PL1_Change.
   ''' </summary>
   Private Sub cmdPLst_Click() Handles cmdPLst.Click

      With PL1
         .Tipo = CRPLst80.crEnumTipoPickList.crPLList    'YY + REFERÊNCIA
         .Titulo = "Instância de Fase"    'YY + REFERÊNCIA
         .Sql = "INSTFASE"    'YY + REFERÊNCIA
         .Ativa() 'YY definição da picklist
      End With

   End Sub

   Private Sub CRTBAR1_Clicado(ByVal button As VB6Button) Handles CRTBAR1.Clicado

      On Error GoTo Trata_Erro

      Dim Sql As String = ""

      Select Case button.Key
         Case "SAI"
            VB6Methods.Unload6(Me)
            Exit Sub
         ' Returns the record last loaded by a grid click or by the preselection.
         Case "SELECT"
            RaiseEvent Selecao(oTF)
            VB6Methods.Unload6(Me)
            Exit Sub
         Case "EDITA"
            If Not CR_f76ChecaUsrPriv(sUsrPrivInd, CRSegMgr80.crEnumPrivilegios.crPrvPrmAltDes, 0) Then
               Exit Sub
            End If
            fInclusao = False
            SSTab1.Tab = 1
            SSTab1.TabCaption(1) = "Edição"
            SSTab1.TabEnabled(1) = True
            CRTBAR1.CR_SetBarra("2112111")
         Case "INCLUI"
            If Not CR_f76ChecaUsrPriv(sUsrPrivInd, CRSegMgr80.crEnumPrivilegios.crPrvPrmAltDes, 0) Then
               Exit Sub
            End If
            sLimpaTela()
            fInclusao = True
            iCodigo = oCadTF.Proximo()
            txCodigo.Text = CStr(iCodigo)
            CRTBAR1.CR_SetBarra("2222121")
            SSTab1.Enabled = True
            SSTab1.Tab = 1
            SSTab1.TabEnabled(1) = True
            SSTab1.TabCaption(1) = "Inclusão"
            txCodigo.Enabled = True
            txCodigo.SetFocus()


         ' Deleting needs the higher crPrvMaxAltDes privilege. It is refused while any row in
         ' CPJ_PROCESSO_FASE has this code in TipoFase. Val turns non-numeric text into 0, so the
         ' query always gets a number.
         Case "EXCLUI"

            If Not CR_f76ChecaUsrPriv(sUsrPrivInd, CRSegMgr80.crEnumPrivilegios.crPrvMaxAltDes, 0) Then
               Exit Sub
            End If

            Sql = "SELECT Numero FROM CPJ_PROCESSO_FASE"
            Sql = Sql & " WHERE TipoFase=" & Str(Val(txCodigo.Text))

            If oModObj.CR_fNaoPodeExcluir(Sql, "Cadastro de Processos/Fase Judicial") <> 0 Then 'YY
               CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crTBCanbot)
               Exit Select
            End If

            If oErr.CR_Msg(12, 292, "Confirmação") <> MsgBoxResult.Yes Then
               CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crTBCanbot)
               Exit Select
            End If

            ' The audit entry below uses iCodigo rather than the text box.
            oTF.Codigo = CShort(txCodigo.Text)    'YY BANCO
            oCadTF.Exclui(oTF)    'YY BANCO

            oAudit.CR_Registra("Cad. Tipos de Fase/Exclui/Código: " & CStr(iCodigo))

            ' Simulating Cancel clears the fields, reloads the grid and returns to the list tab,
            ' so the deleted row disappears.
            CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crTBCanbot)

         Case "SALVA"

            If Not CR_f76ChecaUsrPriv(sUsrPrivInd, CRSegMgr80.crEnumPrivilegios.crPrvPrmAltDes, 0) Then
               Exit Sub
            End If

            ' Rejects non-numeric text and a code of zero or below before anything is written.
            If Not VB6Methods.IsNumeric6(txCodigo.Text) OrElse Val(txCodigo.Text) <= 0 Then
               oErr.CR_ExibeErros(24, "", MsgBoxStyle.Critical, "Critica", 1)
               txCodigo.SetFocus()
               Exit Sub
            End If

            ' The string is converted implicitly to Short. A numeric value above 32767 raises an
            ' error, which goes to Trata_Erro.
            iCodigo = txCodigo.Text						'	Setar o Object com os dados da tela
            Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass

            With oTF

               .Codigo = iCodigo
               .Denominacao = txDenominacao.Text
               .CodInstancia = txCodInstancia.Text
               .Observacao = txObservacao.Text

            End With

            If fInclusao Then
               oCadTF.Inclui(oTF)     '	Incluir o Object
            Else
               oCadTF.Edita(oTF)     '	Editar o Object
            End If

            oAudit.CR_Registra("Cad. Tipos de Fase/" & If(fInclusao, "Inclui/", "Edita/") & "Código: " & CStr(iCodigo))

            ' Same Cancel simulation as after a delete, so the saved row shows up in the reloaded
            ' grid.
            CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crTBCanbot)

         Case "CANCELA"
            sLimpaTela()
            fInclusao = False
            sCarregaGrade()
            CRTBAR1.CR_SetBarra("1222221")
            SSTab1.Tab = 0
            SSTab1.TabCaption(1) = "..."
            SSTab1.TabEnabled(1) = False

         Case "IMPRIME"
            If Not CR_f76ChecaUsrPriv(sUsrPrivInd, CRSegMgr80.crEnumPrivilegios.crPrvRelExibe, 0) Then
               Exit Sub
            End If
            'IMPRIMIR    'YY
           
            Report1.LogOnServer(CR_oRegConexao.FonteDados, CR_oRegConexao.UserID, CR_oRegConexao.UserPWD)
            Report1.SetFormula("NomEmpr= '" & HSIS.NomeEmpresa & "'", 0)
            Report1.ReportFileName = CR_f76MontaNomeExterno("cpjtipofase", False, 2)
           
            ' With a code on screen, only that record is printed. With an empty field, the report
            ' has no filter and covers all records.
            If txCodigo.Text <> "" Then
               Report1.SelectionFormula = " {CPJ_TIPO_FASE.Codigo} = " & Str(Val(txCodigo.Text))
            Else
               Report1.SelectionFormula = ""
           End If
           
           If Not Report1.Action(1) Then
               oErr.CR_ExibeErros(Report1.CodErro, Report1.MsgErro, MsgBoxStyle.Critical, "Impressão", 0)
           End If
			
     
           VB6Methods.DoEvents6()

      End Select


' Every branch that leaves the Select without Exit Sub ends here, and errors from any branch
' resume here after their message. This resets the hourglass set by SALVA.
Trata_Erro1:

      Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
      Exit Sub

Trata_Erro:
      J_CPJ.J_sExibeMsg(Err, "Operação")
      Resume Trata_Erro1

   End Sub

   ''' <summary>
   ''' Loads record iCodigo into the edit fields. Only the first item of the loaded collection is
   ''' used, and only when the collection is not Nothing.
   ''' </summary>
   Private Sub sCarregaObjeto()

      On Error GoTo Trata_Erro

      Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass
     
     'Para inibir a validação de alcance do evento CHANGE
      fLoading = True

      With oCadTF
         .Carrega(iCodigo)    'YY BANCO
         If Not .TiposFase Is Nothing Then    'YY
            oTF = oCadTF(1)    'YY
            With oTF
               txDenominacao.Text = .Denominacao
               txCodInstancia.Text = .CodInstancia
               ' Fills the description for the instance code from the INSTFASE list, the same
               ' source the picklist uses.
               lblDenInstancia.Caption = oModObj.CR_fGetDescrCarac("INSTFASE", VB6SpecialMethods.ByVal6(.CodInstancia))    'YY + Picklist/CR0580
               txObservacao.Text = .Observacao
            End With
         End If
      End With

      ' The code of a loaded record cannot be changed. INCLUI enables the field again.
      txCodigo.Enabled = False

Trata_Erro1:
      fLoading = False
      Me.MousePointer = VBRUN.MousePointerConstants.vbDefault

      Exit Sub

Trata_Erro:
      J_CPJ.J_sExibeMsg(Err, "Busca Dados")
      Resume Trata_Erro1

   End Sub

   ''' <summary>
   ''' Reloads every record into the grid and remembers the row whose code equals iCodigo.
   ''' </summary>
   Private Sub sCarregaGrade()

      Dim iLinha As Short
      Dim iLinCod As Short

      On Error GoTo Trata_Erro

      Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass
      'Para inibir a validação de alcance do evento CHANGE
      fLoading = True
			
      grGrid.Rows = 1
      ' Sizes the grid to its visible height at 230 units per row. For example, a height of 2300
      ' gives 10 rows, the header plus 9. The loop adds rows when there are more records.
      grGrid.Rows = CInt(grGrid.Height / 230) 'YY + REFERÊNCIA
			
      iLinha = 0

      With oCadTF
         .Carrega(0)    'YY BANCO
         ' The loop variable is the field oTF, so after the loop oTF holds the last record rather
         ' than the selected one.
         For Each oTF In .TiposFase    'YY
            iLinha = iLinha + 1
            With grGrid
               If iLinha > .Rows - 1 Then
                  .Rows = iLinha + 1
               End If
               .Row = iLinha
               .Col = 0
               ' Codes show with at least four digits, for example 7 as "0007". The grid click
               ' handlers turn them back with CShort.
               .Text = VB6Methods.Format6(oTF.Codigo, "000#", 0, 0)    'YY
               If iCodigo = oTF.Codigo Then    'YY
                  iLinCod = iLinha
               End If
               .Col = 1
               .Text = oTF.Denominacao    'YY
            End With
            VB6Methods.DoEvents6()
         Next oTF
      End With

      If iLinha > 0 Then
         SSTab1.Enabled = True
         ' fModoExibe is cleared below, so later reloads (such as after Cancel) do not jump back
         ' to the preselected row.
         If fModoExibe And iCodigo > 0 Then
            Call sCarregaObjeto()
            ' If pCodigo was not found, iLinCod stays 0 and the header row is selected.
            grGrid.Row = iLinCod
            grGrid.Col = 0
            grGrid.ColSel = grGrid.Cols - 1
            CRTBAR1.CR_SetBarra("2112111")
            fModoExibe = False
         End If
      End If

Trata_Erro1:
      fLoading = False
      Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
      Exit Sub

Trata_Erro:
      J_CPJ.J_sExibeMsg(Err, "Carga da Tela")
      Resume Trata_Erro1
	
   End Sub

   ''' <summary>
   ''' Empties every field. fLoading stops the Change handlers from switching the toolbar.
   ''' </summary>
   Private Sub sLimpaTela()

      On Error GoTo Trata_Erro

      Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass

      'Para inibir a validação de alcance do evento CHANGE
      fLoading = True

      txCodigo.Text = ""
      txDenominacao.Text = ""
      txCodInstancia.Text = ""
      lblDenInstancia.Caption = ""
      txObservacao.Text = ""
      
Trata_Erro1:
      fLoading = False
      Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
      Exit Sub
      
Trata_Erro:
      J_CPJ.J_sExibeMsg(Err, "Limpeza da Tela")
      Resume Trata_Erro1

   End Sub

   ''' <summary>
   ''' Connects the data object and the picklist to the system database. Exibe relies on this before
   ''' it loads the grid.
   ''' </summary>
   Private Sub Form_Load() Handles MyBase.Load
   	  
      setaHelpContextID(Me)
			
    Report1 = New CRRelMgr80.CRGerenciadorRelatorios
     
     
    Me.Icon = FMDI.Icon
    J_CPJ.J_SetLeftPos(Me, 0)
             
     'Conectar ao banco
    With oCadTF
      .BDClasse = HSIS.BDClasse
      .BDConexao = HSIS.BDConexao
    End With
     'Conectar ao banco
    With PL1
      .DBClasse = HSIS.BDClasse
      .DBConexao = HSIS.BDConexao
    End With

      Call CR_s77SetRPreviewDim(Report1, "Tipos de Fase do Processo")

      ' Screen privilege id used by every privilege check in the toolbar handler.
      sUsrPrivInd = P_Priv.CadTpFase
			
      SSTab1.Tab = 0
      SSTab1.TabCaption(1) = "..."
      SSTab1.TabEnabled(1) = False
			
   End Sub

  Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload

      ' Errors are ignored so that closing the form cannot be stopped by a failure while saving
      ' its position.
      On Error Resume Next
      J_CPJ.J_SetLeftPos(Me, 1)

      oCadTF = Nothing 'YY BANCO
      oTF = Nothing 'YY BANCO

   End Sub

   ''' <summary>
   ''' A single click on a data row loads it. In selection mode that click also returns the record
   ''' and closes the form.
   ''' </summary>
   Private Sub grGrid_Click() Handles grGrid.Click

      With grGrid
         .Col = 0
         If .Text = "" Or .Row = 0 Then
            iCodigo = -1
            CRTBAR1.CR_SetBarra("1222221")
         Else
            'exibe selecionar + editar + excluir
            iCodigo = CShort(.Text)    'YY
            txCodigo.Text = CStr(iCodigo)    'YY
            sCarregaObjeto()    'YY
            If fModoSelecao Then
               RaiseEvent Selecao(oTF)
               VB6Methods.Unload6(Me)
            Else
               CRTBAR1.CR_SetBarra("2112111")
               .ColSel = .Cols - 1
            End If
         End If
      End With
		
   End Sub

   ''' <summary>
   ''' A double click loads the row and simulates the Edit button, which opens the edit tab.
   ''' </summary>
   Private Sub grGrid_DblClick() Handles grGrid.DblClick

      With grGrid
         .Col = 0
         'exibe selecionar + editar + excluir
         If .Text = "" Or .Row = 0 Then
            iCodigo = -1
            CRTBAR1.CR_SetBarra("1222221")
         Else
            iCodigo = CShort(.Text)    'YY
            txCodigo.Text = CStr(iCodigo)    'YY
            Call sCarregaObjeto()
            CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crTBEdibot)
            .ColSel = .Cols - 1    'YY
         End If
      End With
		
   End Sub

   ''' <summary>
   ''' Copies the code and description only when a value was chosen. Setting txCodInstancia fires
   ''' its Change handler, which marks the record as changed.
   ''' </summary>
   Private Sub PL1_Change(ByVal Indice As Short, ByVal Status As Boolean) Handles PL1.Change

      If Status Then
         With PL1
            txCodInstancia.Text = .Retorno1
            lblDenInstancia.Caption = .Retorno2
         End With
      End If

      Me.MousePointer = VBRUN.MousePointerConstants.vbDefault

   End Sub

   Private Sub PL1_TrapError(ByVal Tipo As Short, ByVal CodErro As Integer, ByVal Descricao As String, ByVal OndeOcorreu As String) Handles PL1.TrapError

      oErr.CR_TrataErros(CodErro, Descricao, MsgBoxStyle.Critical, "Picklist")
      Me.MousePointer = VBRUN.MousePointerConstants.vbDefault

   End Sub

   ''' <summary>
   ''' Leaving the edit tab acts as Cancel and discards unsaved edits.
   ''' </summary>
   Private Sub SSTab1_Click(ByRef PreviousTab As Short) Handles SSTab1.Click

      If PreviousTab = 1 Then ' Botao Cancela
            CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crTBCanbot)
      End If

   End Sub

   ''' <summary>
   ''' Typing in any of the three editable fields gives the toolbar the same pattern, unless a
   ''' loader has set fLoading.
   ''' </summary>
   Private Sub txCodInstancia_Change() Handles txCodInstancia.Change

      If Not fLoading Then CRTBAR1.CR_SetBarra("2221122")

   End Sub

   Private Sub txDenominacao_Change() Handles txDenominacao.Change

      If Not fLoading Then CRTBAR1.CR_SetBarra("2221122")

   End Sub

   Private Sub txObservacao_Change() Handles txObservacao.Change

      If Not fLoading Then CRTBAR1.CR_SetBarra("2221122")

   End Sub
End Class

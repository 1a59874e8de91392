' Stands in for the CRToolBar80 component: the record toolbar (CRTBAR) of the screens, a strip of
' buttons Incluir, Editar, Excluir, Salvar, Cancelar, Selecionar, Imprimir and Sair that raises Clicado.
Imports System.Drawing
Imports System.Windows.Forms

Namespace CRToolBar80
    ''' <summary>The buttons for CR_ClicaBotao; each screen names them its own way.</summary>
    Public Enum crEnumTBBotoes
        crTBSalva = 6
        ' EDITA
        CRBTEDITA = 4
        crTBEdibot = 4
        CR_BConsulta = 4
        crTBOTAO_CONSULTAR = 4
        crTBEdita = 4
        crtBotEdita = 4
        tbEdita = 4
        Consulta = 4
        crTBConsulta = 4
        CR_TB_VISUALIZA = 4
        CR_Edita = 4
        tbSELECT = 4
        CRCRBtn_Editar = 4
        CRTBEditar = 4
        crTBSeleciona = 4
        crCRTBAR1Editar = 4
        crBotaoCL = 4
        crTBAlterar = 4
        ' CANCELA
        CRTBCANCELA = 7
        crTBCanbot = 7
        crTBOTAO_CANCELAR = 7
        crtBotCancela = 7
        crTBLimpa = 7
        tbCancela = 7
        Voltar = 7
        crTBDesfaz = 7
        CR_TB_CANCELA = 7
        CR_Cancela = 7
        tbRESTAURA = 7
        CRCRBtn_Desfazer = 7
    End Enum

    Public Enum CRTBARConstants
        crConsultar = 4
    End Enum

    Public Class CRTBAR
        Inherits UserControl
        Implements System.ComponentModel.ISupportInitialize

        Public Event Clicado(ByVal Button As VBLibrary.VB6Button)

        ' Keys by crEnumTBBotoes value, and the buttons in CR_SetBarra order.
        Private Shared ReadOnly Chaves() As String = {"", "SAI", "SELECT", "INCLUI", "EDITA", "EXCLUI", "SALVA", "CANCELA", "IMPRIME"}
        Private Shared ReadOnly Ordem() As String = {"INCLUI", "EDITA", "EXCLUI", "SALVA", "CANCELA", "SELECT", "IMPRIME"}
        Private ReadOnly mBarra As New ToolStrip With {.GripStyle = ToolStripGripStyle.Hidden, .Dock = DockStyle.Fill, .RenderMode = ToolStripRenderMode.System}
        Private ReadOnly mBotoes As New Dictionary(Of String, ToolStripButton)
        Private mEstado As String = ""
        Private mPermiteSelecao As Boolean
        Private mAlign As VBLibrary.VBRUN.AlignConstants

        Public Sub New()
            Dim titulos() As String = {"Incluir", "Editar", "Excluir", "Salvar", "Cancelar", "Selecionar", "Imprimir"}
            For i = 0 To 6
                Adiciona(Ordem(i), titulos(i))
            Next
            Adiciona("SAI", "Sair")
            Controls.Add(mBarra)
            CR_SetBarra("")
        End Sub

        Private Sub Adiciona(ByVal sChave As String, ByVal sTitulo As String)
            Dim img As New Bitmap(16, 16)
            Using g = Graphics.FromImage(img), f As New Font("Arial", 9, FontStyle.Bold)
                g.Clear(Color.SteelBlue)
                g.DrawString(sTitulo.Substring(0, 1), f, Brushes.White, 2, 1)
            End Using
            Dim b As New ToolStripButton(sTitulo, img) With {.Name = sChave, .ToolTipText = sTitulo, .TextImageRelation = TextImageRelation.ImageAboveText}
            AddHandler b.Click, Sub() Dispara(sChave)
            mBotoes(sChave) = b
            mBarra.Items.Add(b)
        End Sub

        ' The strip takes the screen's font (8 pt in the designers), so all buttons fit on the narrowest screen.
        Protected Overrides Sub OnFontChanged(ByVal e As EventArgs)
            MyBase.OnFontChanged(e)
            mBarra.Font = Font
        End Sub

        Private Sub Dispara(ByVal sChave As String)
            RaiseEvent Clicado(New VBLibrary.VB6Button With {.Key = sChave})
        End Sub

        ''' <summary>One character per button in the order INCLUI, EDITA, EXCLUI, SALVA, CANCELA, SELECT,
        ''' IMPRIME: 0 hidden, 1 enabled, 2 disabled. Further places are unused. SAI always shows.</summary>
        Public Sub CR_SetBarra(ByVal sEstado As String)
            mEstado = If(sEstado, "")
            For i = 0 To 6
                Dim c As Char = If(i < mEstado.Length, mEstado(i), "0"c)
                mBotoes(Ordem(i)).Visible = c <> "0"c AndAlso (Ordem(i) <> "SELECT" OrElse mPermiteSelecao)
                mBotoes(Ordem(i)).Enabled = c = "1"c
            Next
        End Sub

        ''' <summary>Raises Clicado for the button, whatever its state.</summary>
        Public Sub CR_ClicaBotao(ByVal Botao As crEnumTBBotoes)
            Dispara(Chaves(Botao))
        End Sub

        Public Sub CR_MostraTitulo(ByVal fMostra As Boolean)
            For Each b In mBotoes.Values
                b.DisplayStyle = If(fMostra, ToolStripItemDisplayStyle.ImageAndText, ToolStripItemDisplayStyle.Image)
            Next
        End Sub

        Public Property CR_ModeloNovo As Boolean
            Get
                Return mBarra.RenderMode = ToolStripRenderMode.Professional
            End Get
            Set(ByVal Value As Boolean)
                mBarra.RenderMode = If(Value, ToolStripRenderMode.Professional, ToolStripRenderMode.System)
            End Set
        End Property

        Public Property CR_PermiteSelecao As Boolean
            Get
                Return mPermiteSelecao
            End Get
            Set(ByVal Value As Boolean)
                mPermiteSelecao = Value
                CR_SetBarra(mEstado)
            End Set
        End Property

        Public Property Align As VBLibrary.VBRUN.AlignConstants
            Get
                Return mAlign
            End Get
            Set(ByVal Value As VBLibrary.VBRUN.AlignConstants)
                mAlign = Value
                Dock = If(Value = VBLibrary.VBRUN.AlignConstants.vbAlignTop, DockStyle.Top, If(Value = VBLibrary.VBRUN.AlignConstants.vbAlignBottom, DockStyle.Bottom, DockStyle.None))
            End Set
        End Property

        Public Property AutoRedraw As Boolean

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub
    End Class
End Namespace

' Declares the fields of a form partial class: a Selecao event, private flags and counters, a
' components container, and public control arrays that group check boxes, option buttons and
' command buttons.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports VBLibrary
Imports VBLibrary.clsSessao
Imports System.Windows.Forms
Imports System.Management
Imports CRCadPes80
Imports CROpcMgr80
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class f77CadProcesso
	Inherits VB6Form
	Public Event Selecao As SelecaoEventHandler
	Dim fLoading As Boolean
	''' <summary>
	''' Public, unlike the other flags, so code outside the class can read or set it.
	''' </summary>
	Public fInclusao As Boolean
	Dim fModoExibe As Boolean
	Dim fAdvRec As Boolean
	Dim fJuizRec As Boolean
	''' <summary>
	''' Declared as Short, so it holds values only up to 32767.
	''' </summary>
	Dim nQtdMeses As Short
	Dim mValorTEstimadoPedidos As Double
	Private components As System.ComponentModel.IContainer
	Public chkCnjTst As VB6ControlArray(Of VB6CheckBox)
	Public optArgum As VB6ControlArray(Of VB6OptionButton)
	Public cmdPlist As VB6ControlArray(Of VB6CommandButton)
	Public opChance As VB6ControlArray(Of VB6OptionButton)
	Public opProbabilidade As VB6ControlArray(Of VB6OptionButton)
	Public opSituacao As VB6ControlArray(Of VB6OptionButton)
	Public opIntegracao As VB6ControlArray(Of VB6OptionButton)
	Public opOrdemExib As VB6ControlArray(Of VB6OptionButton)
	Public opSitProc As VB6ControlArray(Of VB6OptionButton)

End Class

Imports ADODB
Imports CRLib80
Imports VBLibrary
Imports PrcJud.f89CadTram

Imports VB = Microsoft.VisualBasic
Imports CRAudit80
Imports CRCustom80
Imports PrcJud.f34Area
Imports PrcJud.f78CadAudi

Partial Friend Class f77CadProcesso
  Inherits VBLibrary.VB6Form

  ''' <summary>
  ''' These labels are Public and WithEvents, so handlers in any part of the partial class can
  ''' attach to them with Handles clauses, and code outside the form can reach them; renaming one
  ''' breaks those references.
  ''' </summary>
  Public WithEvents Label31 As VBLibrary.VB6Label
  Public WithEvents Label13 As VBLibrary.VB6Label
  Public WithEvents Label8 As VBLibrary.VB6Label
  Public WithEvents Label5 As VBLibrary.VB6Label
  Public WithEvents Label22 As VBLibrary.VB6Label
  Public WithEvents Label6 As VBLibrary.VB6Label
  Public WithEvents Label7 As VBLibrary.VB6Label
  Public WithEvents Label11 As VBLibrary.VB6Label
  Public WithEvents Label1 As VBLibrary.VB6Label
  Public WithEvents Label14 As VBLibrary.VB6Label
  ''' <summary>
  ''' The frames are WithEvents fields too, so a Handles clause can bind to their events just as it
  ''' does for the labels.
  ''' </summary>
  Public WithEvents fraDesfechoLide As VBLibrary.VB6Frame
  Public WithEvents Frame3 As VBLibrary.VB6Frame
  Public WithEvents Frame4 As VBLibrary.VB6Frame
  Public WithEvents Frame5 As VBLibrary.VB6Frame
  ''' <summary>
  ''' As a WithEvents field, this button's Click can be handled by a Handles clause in another part
  ''' of the partial class.
  ''' </summary>
  Public WithEvents cmdsaiemail As VBLibrary.VB6CommandButton
  Public WithEvents Label32 As VBLibrary.VB6Label
  Public WithEvents Label29 As VBLibrary.VB6Label
  Public WithEvents Label28 As VBLibrary.VB6Label
  Public WithEvents Label27 As VBLibrary.VB6Label
  Public WithEvents Label25 As VBLibrary.VB6Label
  Public WithEvents Label21 As VBLibrary.VB6Label

  ''' <summary>
  ''' Handlers built from this delegate must take exactly one o77Processo argument, so changing its
  ''' type breaks every handler created from it.
  ''' </summary>
  Public Delegate Sub SelecaoEventHandler(ByVal Processo As o77Processo)

End Class

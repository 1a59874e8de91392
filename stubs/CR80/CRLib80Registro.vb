' Stands in for the registry helper of CRLib80 (CR77Lib.oRegistry): writes values under
' CR_HKEY\CR_PermanentKey\CR_SubKey\<section> through Microsoft.Win32.Registry.
Imports System.Linq
Imports Microsoft.Win32

Namespace CRLib80
    Public Class CRRegistro
        Public CR_HKEY As Integer = &H80000001
        Public CR_PermanentKey As String = ""
        Public CR_SubKey As String = ""

        ''' <summary>True when the value was written.</summary>
        Public Function CR_GravaValor(ByVal sSecao As String, ByVal sChave As String, ByVal sValor As String) As Boolean
            Try
                Using raiz = RegistryKey.OpenBaseKey(CType(CR_HKEY, RegistryHive), RegistryView.Default),
                      k = raiz.CreateSubKey(String.Join("\", New String() {CR_PermanentKey, CR_SubKey, sSecao}.Where(Function(p) p <> "")))
                    k.SetValue(sChave, sValor)
                End Using
                Return True
            Catch ex As Exception
                Return False
            End Try
        End Function
    End Class
End Namespace

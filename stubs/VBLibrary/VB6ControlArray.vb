' Stands in for VB6 control arrays: elements indexed by their _NNN name suffix, handlers <array>_Click(ByRef Index As Short) wired by name.
Imports System.Linq
Imports System.Reflection
Imports System.Windows.Forms

Namespace VBLibrary
    ''' <summary>
    ''' Maps each element to the index in its trailing _NNN name suffix, or its position if it has
    ''' none. Once the form finishes initializing, Wire finds &lt;array&gt;_Click by name and routes
    ''' every element's Click to it with that index.
    ''' </summary>
    Friend Interface IVB6ControlArray
        Sub Wire(form As Object, arrayName As String)
    End Interface

    Public Class VB6ControlArray(Of T As Class)
        Implements IVB6ControlArray

        Private ReadOnly items As New SortedDictionary(Of Short, T)
        Private wired As Boolean

        Public Sub New(ByVal elements() As T)
            Dim pos As Short = 0
            For Each el In elements
                Dim n As String = ElementName(el)
                Dim i = n.LastIndexOf("_"c)
                Dim idx As Short
                If i < 0 OrElse Not Short.TryParse(n.Substring(i + 1), idx) Then idx = pos
                items(idx) = el
                pos += 1S
            Next
        End Sub

        Private Shared Function ElementName(el As Object) As String
            If TypeOf el Is Control Then Return DirectCast(el, Control).Name
            If TypeOf el Is ToolStripItem Then Return DirectCast(el, ToolStripItem).Name
            Return ""
        End Function

        Default Public ReadOnly Property Item(ByVal Index As Short) As T
            Get
                Dim v As T = Nothing
                If Not items.TryGetValue(Index, v) Then Err.Raise(340, , "Control array element '" & Index & "' doesn't exist")
                Return v
            End Get
        End Property

        ' VB6 "Load array(Index)" of a menu: a new item after the last one, wired like the others.
        Public Sub Load(ByVal Index As Short)
            ' Only menu arrays can grow here, and an index already present is replaced, whereas
            ' VB6 loads any control type and raises an error for an index already loaded.
            Dim last = DirectCast(CObj(items.Values.Last()), ToolStripMenuItem)
            Dim nova As New VB6Menu With {.Font = last.Font, .Name = Left(last.Name, last.Name.LastIndexOf("_"c) + 1) & Index.ToString("000")}
            last.Owner.Items.Insert(last.Owner.Items.IndexOf(last) + 1, nova)
            items(Index) = DirectCast(CObj(nova), T)
            If mHandler IsNot Nothing Then AddHandler nova.Click, Sub(s, e) mHandler(Index)
        End Sub

        Private mHandler As Action(Of Short)

        Private Sub Wire(form As Object, arrayName As String) Implements IVB6ControlArray.Wire
            If wired Then Return
            wired = True
            Dim m As MethodInfo = Nothing
            Dim t = form.GetType()
            Do While t IsNot Nothing AndAlso m Is Nothing
                m = t.GetMethods(BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.DeclaredOnly).
                    FirstOrDefault(Function(x) String.Equals(x.Name, arrayName & "_Click", StringComparison.OrdinalIgnoreCase) AndAlso x.GetParameters().Length = 1)
                t = t.BaseType
            Loop
            If m Is Nothing Then Return
            mHandler = Sub(i)
                           Try
                               m.Invoke(form, New Object() {i})
                           Catch ex As TargetInvocationException
                               Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(ex.InnerException).Throw()
                           End Try
                       End Sub
            For Each kv In items
                Dim idx = kv.Key
                Dim handler As Action = Sub() mHandler(idx)
                Dim el As Object = kv.Value
                If TypeOf el Is VB6OptionButton Then
                    AddHandler DirectCast(el, VB6OptionButton).Click, Sub() handler()
                ElseIf TypeOf el Is VB6CheckBox Then
                    AddHandler DirectCast(el, VB6CheckBox).Click, Sub() handler()
                ElseIf TypeOf el Is ToolStripItem Then
                    AddHandler DirectCast(el, ToolStripItem).Click, Sub(s, e) handler()
                ElseIf TypeOf el Is Control Then
                    AddHandler DirectCast(el, Control).Click, Sub(s, e) handler()
                End If
            Next
        End Sub
    End Class
End Namespace

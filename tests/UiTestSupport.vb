Imports System.Linq
Imports System.Reflection

' Forms, the program-wide events and the preferences folder are shared by the whole test process: one test at a time.
<Assembly: Xunit.CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Answers the modal dialogs (message boxes and forms shown with ShowDialog) that the code under test opens,
''' in order, and records what each one said. An answer is a button caption ("OK", "Yes", "No", "Cancel", ...)
''' or an Action(Of Form) that works the dialog itself (and closes it). Each answer runs once the answering tick has
''' ended, so that the next ticks can answer the dialogs it opens; one that fails closes its dialog, and Dispose raises
''' the first such failure.
''' </summary>
Public NotInheritable Class ModalDialogs
    Implements IDisposable

    Public ReadOnly Shown As New List(Of String)
    Private ReadOnly _answers As New Queue(Of Object)
    Private ReadOnly _handled As New HashSet(Of Form)
    Private ReadOnly _timer As New Timer With {.Interval = 150}
    Private _failure As Exception

    Public Sub New(ParamArray answers() As Object)
        For Each answer As Object In answers
            _answers.Enqueue(answer)
        Next
        For Each f As Form In Application.OpenForms
            _handled.Add(f)
        Next
        AddHandler _timer.Tick, AddressOf AnswerOpenDialog
        _timer.Start()
    End Sub

    Private Sub AnswerOpenDialog(ByVal sender As Object, ByVal e As EventArgs)
        For Each f As Form In New List(Of Form)(Application.OpenForms.Cast(Of Form)())
            If Not f.Modal OrElse Not f.Visible OrElse _handled.Contains(f) Then Continue For
            _handled.Add(f)
            Dim text As FieldInfo = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
            Shown.Add(If(text Is Nothing, f.Text, CStr(text.GetValue(f))))
            Dim answer As Object = If(_answers.Count > 0, _answers.Dequeue(), "OK")
            f.BeginInvoke(New MethodInvoker(Sub() Work(f, answer)))
            Return
        Next
    End Sub

    Private Sub Work(ByVal f As Form, ByVal answer As Object)
        Try
            If TypeOf answer Is Action(Of Form) Then
                DirectCast(answer, Action(Of Form))(f)
            Else
                Click(f, CStr(answer))
            End If
        Catch ex As Exception
            If _failure Is Nothing Then _failure = ex
            f.Close()
        End Try
    End Sub

    ''' <summary>Clicks the button of the form (or of its children) whose caption is the one given.</summary>
    Public Shared Sub Click(ByVal parent As Control, ByVal caption As String)
        Dim button As Button = FindButton(parent, caption)
        If button Is Nothing Then Throw New InvalidOperationException("No button " & caption & " on " & parent.Text)
        button.PerformClick()
    End Sub

    Private Shared Function FindButton(ByVal parent As Control, ByVal caption As String) As Button
        For Each c As Control In parent.Controls
            If TypeOf c Is Button AndAlso String.Equals(c.Text.Replace("&", ""), caption, StringComparison.OrdinalIgnoreCase) Then Return DirectCast(c, Button)
            Dim inner As Button = FindButton(c, caption)
            If inner IsNot Nothing Then Return inner
        Next
        Return Nothing
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        _timer.Stop()
        _timer.Dispose()
        If _failure IsNot Nothing Then Throw New InvalidOperationException("A dialog's answer failed: " & _failure.Message, _failure)
    End Sub
End Class

''' <summary>Reaches the private members of a form the way its own menu handlers do.</summary>
Public Module PrivateAccess
    Private Const Flags As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.Static

    Public Function CallMethod(ByVal target As Object, ByVal name As String, ParamArray args() As Object) As Object
        Dim types As Type() = args.Select(Function(a) If(a Is Nothing, GetType(Object), a.GetType())).ToArray()
        Dim method As MethodInfo = target.GetType().GetMethods(Flags).FirstOrDefault(Function(m) m.Name = name AndAlso m.GetParameters().Length = args.Length AndAlso
            m.GetParameters().Select(Function(p) p.ParameterType).Zip(types, Function(p, a) a Is GetType(Object) OrElse p.IsAssignableFrom(a)).All(Function(ok) ok))
        If method Is Nothing Then Throw New MissingMethodException(target.GetType().Name, name)
        Try
            Return method.Invoke(target, args)
        Catch ex As TargetInvocationException
            Throw ex.InnerException
        End Try
    End Function

    ' A field, or a WithEvents control (which VB keeps as a property).
    Public Function GetField(ByVal target As Object, ByVal name As String) As Object
        Dim field As FieldInfo = target.GetType().GetField(name, Flags)
        If field IsNot Nothing Then Return field.GetValue(target)
        Return target.GetType().GetProperty(name, Flags).GetValue(target, Nothing)
    End Function

    Public Sub SetField(ByVal target As Object, ByVal name As String, ByVal value As Object)
        target.GetType().GetField(name, Flags).SetValue(target, value)
    End Sub
End Module

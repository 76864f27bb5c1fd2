Imports System.Linq
Imports System.Reflection

''' <summary>
''' Answers the modal windows that a job opens, as a user at the screen would: message boxes and
''' input boxes by their buttons, the program's own dialogs through a handler given by the test.
''' It polls on the calling thread's message loop, so it must be created on the thread that runs
''' the job. Every message box text is kept in Texts, in order.
''' </summary>
Public Class ModalDialogs
    Implements IDisposable

    Private WithEvents Ticker As New Timer With {.Interval = 50}
    Private ReadOnly Handlers As New List(Of Func(Of Form, Boolean))
    Private ReadOnly Buttons As New Queue(Of String)
    Private ReadOnly Handled As New HashSet(Of Form)
    Public ReadOnly Texts As New List(Of String)
    ''' <summary>Text typed into the next input boxes, in order.</summary>
    Public ReadOnly Inputs As New Queue(Of String)

    Public Sub New(ParamArray buttonsToPress() As String)
        For Each b As String In buttonsToPress
            Buttons.Enqueue(b)
        Next
        ' Mono's file dialogs open in the folder they last used, kept in ~/.mono/mwf_config; where that
        ' folder is gone they open their Desktop view, where the answered dialogs never close: start them in the temp folder.
        GetType(Form).Assembly.GetType("System.Windows.Forms.MWFConfig").GetMethod("SetValue", BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Static) _
            .Invoke(Nothing, New Object() {"FileDialog", "LastFolder", IO.Path.GetTempPath()})
        Ticker.Start()
    End Sub

    ''' <summary>A handler sees each new modal form first; it returns True when it took it.</summary>
    Public Function OnForm(handler As Func(Of Form, Boolean)) As ModalDialogs
        Handlers.Add(handler)
        Return Me
    End Function

    ''' <summary>Handles each new modal form of type T with the action.</summary>
    Public Function OnForm(Of T As Form)(action As Action(Of T)) As ModalDialogs
        Return OnForm(Function(f As Form)
                          If TypeOf f IsNot T Then Return False
                          action(DirectCast(f, T))
                          Return True
                      End Function)
    End Function

    Private Sub Ticker_Tick(sender As Object, e As EventArgs) Handles Ticker.Tick
        ' A form shown again (Mono keeps one form per file dialog) is answered again.
        Handled.RemoveWhere(Function(h) Not h.Visible)
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            If Not f.Modal OrElse Not f.Visible OrElse Handled.Contains(f) Then Continue For
            Handled.Add(f)
            Dim field As FieldInfo = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
            If field IsNot Nothing Then
                Texts.Add(CStr(field.GetValue(f)))
                Press(f, If(Buttons.Count > 0, Buttons.Dequeue(), "OK|Yes"))
            ElseIf Handlers.Any(Function(h) h(f)) Then
            ElseIf f.GetType() Is GetType(Form) Then
                ' Visual Basic's InputBox: type the next input, then press OK or the next button asked for.
                Dim box As TextBox = f.Controls.OfType(Of TextBox).FirstOrDefault()
                If box IsNot Nothing AndAlso Inputs.Count > 0 Then box.Text = Inputs.Dequeue()
                Press(f, If(Buttons.Count > 0, Buttons.Dequeue(), "OK"))
            Else
                Texts.Add(f.GetType().Name)
                f.DialogResult = DialogResult.Cancel
            End If
        Next
    End Sub

    Private Shared Sub Press(f As Form, captions As String)
        For Each caption As String In captions.Split("|"c)
            Dim b As Button = f.Controls.OfType(Of Button).FirstOrDefault(Function(x) x.Text.Replace("&", "") = caption)
            If b IsNot Nothing Then b.PerformClick() : Return
        Next
        f.DialogResult = DialogResult.Cancel
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Ticker.Stop()
        Ticker.Dispose()
    End Sub

End Class

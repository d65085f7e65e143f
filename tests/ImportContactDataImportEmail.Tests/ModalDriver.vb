Imports System.Reflection

' WinForms under Mono runs one message loop at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Answers the modal windows a test opens: a timer on the test's thread hands each new form to
''' the test's handler once, and records and answers every message box.
''' </summary>
Friend Class ModalDriver
    Implements IDisposable

    Private ReadOnly _timer As New Timer With {.Interval = 50}
    Private ReadOnly _seen As New HashSet(Of Form)
    Public ReadOnly Messages As New List(Of String)

    ''' <summary>
    ''' Message boxes get the answers in turn, the last one from then on (OK when none is given).
    ''' </summary>
    Public Sub New(ByVal handler As Action(Of Form), ByVal ParamArray answers() As DialogResult)
        Dim answered As Integer = 0
        AddHandler _timer.Tick,
            Sub()
                For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
                    If Not f.Visible OrElse Not _seen.Add(f) Then Continue For
                    If f.GetType().Name = "MessageBoxForm" Then
                        Messages.Add(CStr(f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)))
                        f.DialogResult = If(answers.Length = 0, DialogResult.OK, answers(Math.Min(answered, answers.Length - 1)))
                        answered += 1
                    ElseIf handler IsNot Nothing Then
                        ' Posted, so that a modal window the handler opens finds this tick over.
                        Dim page As Form = f
                        f.BeginInvoke(Sub() handler(page))
                    End If
                Next
            End Sub
        _timer.Start()
    End Sub

    ''' <summary>
    ''' Shows a page as the wizard does, with SetInfo, and lets its Load run.
    ''' </summary>
    Public Shared Function Show(Of T As {frmBase, New})(ByVal info As SettingInfo) As T
        Dim page As New T
        page.SetInfo = info
        page.Show()
        Application.DoEvents()
        Return page
    End Function

    ''' <summary>
    ''' A handler that runs the step on a page shown with ShowDialog, as Helper.Start shows it, and
    ''' closes the page with Abort once its loop has handled the driver's next ticks: ShowDialog returns
    ''' Abort only if the step left the page open.
    ''' </summary>
    Public Shared Function ThenAbort(Of T As Form)(ByVal [step] As Action(Of T)) As Action(Of Form)
        Return Sub(f)
                   [step](CType(f, T))
                   Dim later As New Timer With {.Interval = 300, .Enabled = True}
                   AddHandler later.Tick, Sub()
                                              later.Dispose()
                                              f.DialogResult = DialogResult.Abort
                                          End Sub
               End Sub
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        _timer.Dispose()
    End Sub
End Class

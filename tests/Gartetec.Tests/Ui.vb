Imports System.Threading

''' <summary>
''' Runs the program's forms on one thread of their own with its message loop, as the program does.
''' While an action runs there, each modal window that opens (a dialog or a message box) is handed
''' to the next answer, which fills it and closes it; its title and text are kept in Vus.
''' </summary>
Public Class Ui
    Private Shared controle As Control
    Public Shared ReadOnly Vus As New List(Of String)

    ''' <summary>
    ''' The forms' thread, started on first use.
    ''' </summary>
    Private Shared Function Fil() As Control
        SyncLock Vus
            If controle Is Nothing Then
                Dim pret As New ManualResetEvent(False)
                Dim c As Control = Nothing
                Dim t As New Thread(Sub()
                                        c = New Control()
                                        c.CreateControl()
                                        pret.Set()
                                        Application.Run()
                                    End Sub)
                t.SetApartmentState(ApartmentState.STA)
                t.IsBackground = True
                t.Start()
                pret.WaitOne()
                controle = c
            End If
            Return controle
        End SyncLock
    End Function

    ''' <summary>
    ''' Runs action on the forms' thread. Each modal window met on the way goes to the next answer
    ''' (or, past the last one, is closed with Cancel).
    ''' </summary>
    Public Shared Sub Executer(ByVal action As Action, ByVal ParamArray reponses() As Action(Of Form))
        Dim erreur As Exception = Nothing
        Fil().Invoke(Sub()
                         Dim file As New Queue(Of Action(Of Form))(reponses)
                         Dim traitees As New List(Of Form)
                         Dim minuterie As New Windows.Forms.Timer With {.Interval = 200}
                         AddHandler minuterie.Tick, Sub()
                                                        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                                            If f.Modal AndAlso f.Visible AndAlso Not traitees.Contains(f) Then
                                                                traitees.Add(f)
                                                                Vus.Add(f.Text & ": " & TexteDe(f))
                                                                If file.Count > 0 Then
                                                                    ' Posted, so that the timer is free to serve the windows
                                                                    ' that the answer itself opens.
                                                                    Dim reponse As Action(Of Form) = file.Dequeue()
                                                                    f.BeginInvoke(Sub()
                                                                                      Try
                                                                                          reponse(f)
                                                                                      Catch ex As Exception
                                                                                          Vus.Add("Exception: " & ex.ToString())
                                                                                      End Try
                                                                                  End Sub)
                                                                Else
                                                                    f.DialogResult = DialogResult.Cancel
                                                                End If
                                                            End If
                                                        Next
                                                    End Sub
                         minuterie.Start()
                         Try
                             action()
                         Catch ex As Exception
                             erreur = ex
                         End Try
                         minuterie.Stop()
                         minuterie.Dispose()
                     End Sub)
        If erreur IsNot Nothing Then Throw New Exception(erreur.Message, erreur)
    End Sub

    ''' <summary>
    ''' Lets the forms' thread handle what is waiting (posted closes, timers) for about ms.
    ''' </summary>
    Public Shared Sub Attendre(ByVal ms As Integer, ByVal ParamArray reponses() As Action(Of Form))
        Dim fin As Date = Date.Now.AddMilliseconds(ms)
        Executer(Sub()
                     While Date.Now < fin
                         Application.DoEvents()
                         Thread.Sleep(20)
                     End While
                 End Sub, reponses)
    End Sub

    ''' <summary>
    ''' A message box's text (Mono's keeps it in a field), else the texts of the form's controls.
    ''' </summary>
    Public Shared Function TexteDe(ByVal f As Form) As String
        Dim champ = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        If champ IsNot Nothing Then Return CStr(champ.GetValue(f))
        Return String.Join(" | ", Tous(f).Select(Function(c) c.Text).Where(Function(t) t <> ""))
    End Function

    Public Shared Function Tous(ByVal parent As Control) As IEnumerable(Of Control)
        Return parent.Controls.Cast(Of Control).SelectMany(Function(c) {c}.Concat(Tous(c)))
    End Function
End Class

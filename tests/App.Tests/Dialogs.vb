''' <summary>
''' Runs act and answers every modal dialog that it opens, the newest first: input goes into the
''' dialog's text box, then its accept button is clicked, or, when ok is False, it is answered No,
''' which cancels it. Returns each message box's text, or the other dialogs' titles, in order.
''' </summary>
Module Dialogs
    Function Answer(act As Action, Optional input As String = Nothing, Optional ok As Boolean = True) As List(Of String)
        Dim said As New List(Of String)
        Dim t As New Timer With {.Interval = 200}
        AddHandler t.Tick, Sub()
                               Dim d = Application.OpenForms.OfType(Of Form).LastOrDefault(Function(o) o.Modal)
                               If d Is Nothing Then Return
                               Dim msg = d.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                               said.Add(If(msg Is Nothing, d.Text, msg.GetValue(d)))
                               If input IsNot Nothing Then d.Controls.OfType(Of TextBox).First.Text = input
                               ' Answered after this tick, so that a dialog that the answer opens gets ticks too.
                               d.BeginInvoke(Sub() If ok Then d.AcceptButton.PerformClick() Else d.DialogResult = DialogResult.No)
                           End Sub
        t.Start()
        act()
        t.Dispose()
        Return said
    End Function
End Module

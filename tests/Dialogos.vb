' Answers the modal window (message box or save dialog) that a click opens and returns its caption:
' with a file name, types it into the dialog and accepts it; without one, closes the window.
Module Dialogos
    Function Clicar(ByVal botao As Button, Optional ByVal nome As String = Nothing) As String
        Dim legenda As String = Nothing
        Dim relogio As New Timer With {.Interval = 100}
        AddHandler relogio.Tick, Sub()
                                     For Each janela As Form In Application.OpenForms
                                         If janela.Modal Then
                                             relogio.Stop()
                                             legenda = janela.Text
                                             If nome Is Nothing Then
                                                 janela.Close()
                                             Else
                                                 janela.ActiveControl.Text = nome
                                                 CType(janela.AcceptButton, Button).PerformClick()
                                             End If
                                             Exit For
                                         End If
                                     Next
                                 End Sub
        relogio.Start()
        botao.PerformClick()
        relogio.Dispose()
        Return legenda
    End Function
End Module

' Plain stand-in for the Heartland updater, the separate program that the export window's
' "Check for Updates..." button starts. It checks for nothing and offers no update: it says that it
' is the stand-in, shows the arguments it was started with, and stays open until it is closed.
Module Exp_Heartland_Updater

    Sub Main(ByVal args() As String)
        Dim Window As New Form With {.Text = "Heartland Updater (stand-in)", .Width = 420, .Height = 120}
        Window.Controls.Add(New Label With {.Dock = DockStyle.Fill, .Text = "Stand-in for the Heartland updater: it checks for nothing." & vbCrLf & "Started with: " & String.Join(" ", args)})
        Application.Run(Window)
    End Sub

End Module

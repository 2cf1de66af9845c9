Namespace My

    ' Form1 is the main form; the Main that the compiler supplies for MyType WindowsForms starts it.
    Partial Friend Class MyApplication

        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.SpriteSheet_Producer.Form1
        End Sub

    End Class

End Namespace

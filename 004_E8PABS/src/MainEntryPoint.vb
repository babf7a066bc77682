' Opens the main form as a modal dialog, but only if a named mutex already exists; otherwise it
' shows a message and quits.
Imports System.Threading

Module MainEntryPoint

    Sub Main()
        ' check GUID, make sure initiated from the Toolbox Main Page.
        Try
            ' OpenExisting throws when no mutex with this name exists, which sends control to the
            ' Catch block.
            Dim m As Mutex = Mutex.OpenExisting("{82F1091B-CA75-43BD-B1E1-C870612D5A57}")

        Catch ex As Exception
            MsgBox("Unable to load application since not started from TOOLBOX Main Screen.")
            Exit Sub

        End Try

        Dim frmToolbox As frmE8Main
        frmToolbox = New frmE8Main
        ' ShowDialog blocks until the form closes, so Dispose runs only after that.
        frmToolbox.ShowDialog()
        frmToolbox.Dispose()

    End Sub

End Module

Module MainEntryPoint

    <STAThread()> _
    Sub Main()

        Try
            ' See if App OPEN from TOOLBOX
            Dim mutex As System.Threading.Mutex
            ' Throws unless the named mutex already exists, so the program exits unless started
            ' from the toolbox.
            mutex = System.Threading.Mutex.OpenExisting("{82F1091B-CA75-43BD-B1E1-C870612D5A57}")
        Catch ex As Exception
            MsgBox("Unable to load application since not started from TOOLBOX Main Screen.")
            Exit Sub
        End Try

        ' LOAD & DISPLAY FORM
        Dim aForm As New frmCalibrationMain ' CREATE INSTANCE OF FORM
        aForm.ShowDialog() ' DISPLAY THE FORM
        aForm.Dispose() 'clean up form
    End Sub

End Module

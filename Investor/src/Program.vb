''' <summary>
''' The start: frmMain's constructor sets the program up (trial, database, logon) before its window
''' is shown.
''' </summary>
Module Program
    <STAThread()> Sub Main()
        Application.Run(New frmMain())
    End Sub
End Module

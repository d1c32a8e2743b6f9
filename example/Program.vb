' Shows the File Kill delete confirmation and prints the answer: OK after Yes, Cancel after No.
Module Program
    Sub Main()
        Using dialog As New KillFileExt.Confirm()
            Console.WriteLine(dialog.ShowDialog().ToString())
        End Using
    End Sub
End Module

' Stand-in for the separate update program "Easy Software Update Tool" (BMX_Race_Updates.exe),
' which BMX Race starts from its Info menu and which is not part of this project. It only
' records that it ran: a line on standard output and in updates.log in the folder it was started
' from (BMX Race starts it from its data root), then it exits.
Module BMX_Race_Updates
    Sub Main()
        Dim line = "BMX_Race_Updates stand-in ran " & DateTime.Now.ToString("s")
        IO.File.AppendAllText("updates.log", line & Environment.NewLine)
        Console.WriteLine(line)
    End Sub
End Module

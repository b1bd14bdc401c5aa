' Stand-in for Beam.exe, the device's infrared/Bluetooth sender, which cannot be had here. It does
' the visible part of the work: the file that it is given is copied into the outbox "Beamed" beside
' Beam.exe, and what was sent is printed.
Imports System.IO

Module Beam
    Sub Main(ByVal Args() As String)
        Dim Outbox As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Beamed")
        Directory.CreateDirectory(Outbox)
        File.Copy(Args(0), Path.Combine(Outbox, Path.GetFileName(Args(0))), True)
        Console.WriteLine("Beamed " & Args(0))
    End Sub
End Module

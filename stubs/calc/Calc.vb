''' <summary>
''' Stand-in for the Windows calculator calc.exe: starts xcalc (Debian package x11-apps) if present.
''' </summary>
Module Calc
    Sub Main()
        Try
            Process.Start("xcalc")
        Catch ex As Exception
            Console.Error.WriteLine("calc : xcalc introuvable (paquet x11-apps) : " & ex.Message)
        End Try
    End Sub
End Module

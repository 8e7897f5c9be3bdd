' Stand-in for the vendor's three setup programs that PosterJet Tool embeds and runs
' (PJ_with_PPD.exe, IIS_ACTIVATOR_WIN7_WIN8_32_64_BIT.exe and PJ_with_IIS_all_OS.exe), which can't be had.
' It changes nothing: it prints its own file name and working folder and exits 0.
Module Program

    Sub Main()
        Console.WriteLine(System.IO.Path.GetFileName(System.Reflection.Assembly.GetExecutingAssembly().Location) & " ran in " & Environment.CurrentDirectory)
    End Sub

End Module

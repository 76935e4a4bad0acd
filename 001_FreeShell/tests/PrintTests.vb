Imports FreeShell

Public Class PrintTests
    ''' <summary>Prints on the default printer, which here is CUPS's PDF printer writing into ~/PDF.</summary>
    <Fact>
    Public Sub ToolbarPrintPutsEachRuleOnThePage()
        Dim main = NewKnowledgeBase()
        AddVariable(main, "Sunny", "Boolean", "Is it sunny?", Function(d) d.chkInitialData)
        AddVariable(main, "Temp", "Numeric Range", "What is the temperature?", Function(d) d.chkAskable)
        AddVariable(main, "Sky", "Static List", "", Function(d) d.chkGoal, "Blue", "Grey")
        AddRule(main, False, {"Sunny = TRUE", "Temp > 20"}, {"Sky = Blue CF(800)", "Sky = Grey CF(300)"})
        AddRule(main, False, {"Sunny = FALSE"}, {"Sky = Grey CF(600)"})
        Dim folder = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "PDF")
        IO.Directory.CreateDirectory(folder)
        ' Files already in the folder are noted, so the new PDF is the one not among them.
        Dim before = IO.Directory.GetFiles(folder)
        Answer(Sub() ClickToolbarButton(main, 5), Sub(dialog) Press(dialog, "OK"))
        Dim text As String = ""
        ' Polls up to 60 times at half-second steps, about 30 seconds. If no PDF appears, the text
        ' stays empty and the assertion fails.
        For attempt = 1 To 60
            Dim pdf = IO.Directory.GetFiles(folder, "*.pdf").Except(before).FirstOrDefault()
            If pdf IsNot Nothing Then
                ' Waits a second after the file appears so the printer can finish writing it.
                Threading.Thread.Sleep(1000)
                ' With -layout, pdftotext writes the page's text to standard output, which is
                ' given as "-".
                Dim pdfToText = Diagnostics.Process.Start(New ProcessStartInfo("pdftotext", "-layout """ & pdf & """ -") With {.UseShellExecute = False, .RedirectStandardOutput = True})
                text = pdfToText.StandardOutput.ReadToEnd()
                Exit For
            End If
            Threading.Thread.Sleep(500)
        Next
        ' Empty lines are dropped and each line is trimmed. Runs of spaces are then collapsed so
        ' the layout's column gaps don't matter.
        Dim lines = text.Split({vbLf}, StringSplitOptions.RemoveEmptyEntries).Select(Function(line) line.Trim()).ToList()
        Assert.Equal({"New Knowledge Base", "1", "IF Sunny = TRUE", "AND Temp > 20", "THEN Sky = Blue CF(800)", "Sky = Grey CF(300)",
                      "2", "IF Sunny = FALSE", "THEN Sky = Grey CF(600)"},
                     lines.Take(9).Select(Function(line) String.Join(" ", line.Split({" "c}, StringSplitOptions.RemoveEmptyEntries))))
    End Sub
End Class

Imports FreeShell

Public Class PublishTests
    ''' <summary>
    ''' File > Publish of the sample knowledge base, through its options and file dialogs. xdg-open,
    ''' which opens the page, is replaced here by a script that keeps the path it is given.
    ''' </summary>
    Private Shared Function Publish(ByVal main As frmMain, ByRef opened As String) As String
        ' A fresh folder for each call holds the fake opener, its output file and the page.
        Dim folder = IO.Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString())).FullName
        Dim opener = IO.Path.Combine(folder, "xdg-open")
        ' The script writes its first argument into a .txt file beside itself.
        IO.File.WriteAllText(opener, "#!/bin/sh" & vbLf & "echo ""$1"" > """ & opener & ".txt""" & vbLf)
        Diagnostics.Process.Start("chmod", "+x " & opener).WaitForExit()
        Dim path = Environment.GetEnvironmentVariable("PATH")
        ' Putting the folder first on PATH makes a lookup of xdg-open by name find the script.
        ' Finally restores PATH even if Publish fails.
        Environment.SetEnvironmentVariable("PATH", folder & ":" & path)
        Dim page = IO.Path.Combine(folder, "page.html")
        Try
            ' Two answers are given in order: the options form, then the file dialog that the
            ' Publish button opens for the page.
            Answer(Sub() main.mnuFilePublish.PerformClick(),
                   Sub(form)
                       Dim options = DirectCast(form, frmPublish)
                       options.txtTitle.Text = "Weather"
                       options.txtDescription.Text = "What's the sky like?"
                       options.txtBackgroundColor.Text = "#FFEECC"
                       Press(options, "Publish")
                   End Sub,
                   ChooseFile(page))
            ' The opener may still be running when Answer returns, so its output is awaited for up
            ' to five seconds. If the output never appears, ReadAllText throws.
            For attempt = 1 To 50
                If IO.File.Exists(opener & ".txt") Then Exit For
                Threading.Thread.Sleep(100)
            Next
            opened = IO.File.ReadAllText(opener & ".txt").Trim()
        Finally
            Environment.SetEnvironmentVariable("PATH", path)
        End Try
        Return page
    End Function

    <Fact>
    Public Sub PageHoldsTheKnowledgeBaseArraysAndIsOpened()
        Dim opened As String = Nothing
        Dim page = Publish(SampleKnowledgeBase(), opened)
        Assert.Equal(page, opened)
        Dim lines = IO.File.ReadAllLines(page)
        ' Here gVarArray[i] holds the type in [1], the question in [2], the role in [3], the range
        ' kind or element count in [4], and the bounds or elements in [5][k]. gRuleArray[r] holds
        ' IF clauses as [0][c] (variable, operator, value), the connector in [1], and THEN clauses
        ' as [2][c] (variable, value, CF). The description's apostrophe is escaped for the
        ' JavaScript string.
        For Each expected In {"var title = 'Weather'", "var description = 'What\'s the sky like?'", "var backColor = '#FFEECC'",
                              "gVarArray[0][1]= 'Boolean'", "gVarArray[0][2]= 'Is it sunny?'", "gVarArray[0][3]= 'I'",
                              "gVarArray[1][1]= 'Numeric Range'", "gVarArray[1][3]= 'A'", "gVarArray[1][4]= 'Defined Range'",
                              "gVarArray[1][5][0] = 1", "gVarArray[1][5][1] = 10", "gVarArray[2][4]= 'Default'", "gVarArray[2][3]= 'N'",
                              "gVarArray[3][1]= 'Static List'", "gVarArray[3][3]= 'G'", "gVarArray[3][4] = 2",
                              "gVarArray[3][5][0] = 'Blue'", "gVarArray[3][5][1] = 'Grey'", "gVarArray[3][7][1] = 0",
                              "gRuleArray[0][0][0][0] = 'Sunny'", "gRuleArray[0][0][0][2] = 'TRUE'", "gRuleArray[0][0][1][1] = '>='",
                              "gRuleArray[0][0][1][2] = '5'", "gRuleArray[0][1] = 'AND'", "gRuleArray[0][2][0][0] = 'Sky'",
                              "gRuleArray[0][2][0][1] = 'Blue'", "gRuleArray[0][2][0][2] = '800'", "gRuleArray[0][2][1][0] = 'Score'",
                              "gRuleArray[0][2][1][1] = '10'", "gRuleArray[0][2][1][2] = '500'", "gRuleArray[1][0][0][2] = 'FALSE'",
                              "gRuleArray[1][1] = 'OR'", "gRuleArray[1][0][1][1] = '<'"}
            Assert.Contains(expected, lines)
        Next
        Assert.Equal("</BODY></HTML>", lines.Last())
    End Sub

    ''' <summary>A "!=" conclusion, which Open reads but the rule editor never writes, is published with its CF's sign changed.</summary>
    <Fact>
    Public Sub NotEqualConclusionsArePublishedWithTheirCFsSignChanged()
        Dim main = NewKnowledgeBase()
        Dim path = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString() & ".fsl")
        ' The file gives Sky two elements, a goal role and an empty question, followed by two
        ' rules whose conclusions use "!=" with CFs -200 and 5.
        IO.File.WriteAllText(path, String.Join(vbCrLf, "VARS:", "", "Raining, BOOLEAN, INITIAL ""Is it raining?""", "",
                                               "Sky, STATIC_LIST, 2, GOAL """"", "Blue", "Grey", "", "RULES:", "",
                                               "IF Raining = TRUE THEN Sky != Grey CF(-200)", "IF Raining = FALSE THEN Sky != Blue CF(5)", ""))
        Answer(Sub() main.mnuFileOpen.PerformClick(), ChooseFile(path))
        ' The opened path isn't needed here, so Nothing is passed for it.
        Dim lines = IO.File.ReadAllLines(Publish(main, Nothing))
        Assert.Contains("gRuleArray[0][2][0][2] = '200'", lines)
        Assert.Contains("gRuleArray[1][2][0][2] = '-5'", lines)
    End Sub

    ''' <summary>
    ''' Runs the published page in headless Chromium: a script added to a copy of it answers each
    ''' question the page asks, and the page's DOM is read when it is done.
    ''' </summary>
    <Fact>
    Public Sub PageAsksItsQuestionsAndConcludesTheGoal()
        Dim opened As String = Nothing
        Dim page = Publish(SampleKnowledgeBase(), opened)
        ' The script is added to a copy, so the published page stays as written.
        Dim driven = page.Replace(".html", "-driven.html")
        ' Every 10 ms, while the asking element is shown, the script appends the question to
        ' data-asked, puts its answer into both the choice and number fields, and clicks OK.
        IO.File.WriteAllText(driven, IO.File.ReadAllText(page) &
            "<SCRIPT>var answers = {'Is it sunny?': 'TRUE', 'What is the temperature?': '7'}" & vbLf &
            "setInterval(function () {" & vbLf &
            "  if (document.getElementById('asking').style.display == 'none') return" & vbLf &
            "  var question = document.getElementById('question').innerHTML" & vbLf &
            "  document.body.setAttribute('data-asked', (document.body.getAttribute('data-asked') || '') + question + '|')" & vbLf &
            "  document.getElementById('choice').value = document.getElementById('number').value = answers[question]" & vbLf &
            "  document.getElementById('ok').click()" & vbLf &
            "}, 10)</SCRIPT>")
        ' --virtual-time-budget lets the page's timers run for 3000 ms of virtual time before
        ' --dump-dom prints the DOM to standard output. The profile is kept in the temp folder.
        Dim chromium = Diagnostics.Process.Start(New ProcessStartInfo("chromium",
            "--headless --no-sandbox --disable-gpu --disable-quic --no-first-run --disable-background-networking --disable-component-update --disable-sync" &
            " --user-data-dir=" & IO.Path.GetDirectoryName(page) & "/profile --virtual-time-budget=3000 --dump-dom file://" & driven) With
            {.UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True})
        ' Standard output is read to its end before waiting, so a full pipe can't stall Chromium.
        Dim dom = chromium.StandardOutput.ReadToEnd()
        chromium.WaitForExit()
        ' Sunny TRUE and Temp 7, which is at least 5, fire rule 1 and conclude Sky Blue with CF
        ' 800. Score is not askable, so only two questions are asked.
        Assert.Contains("data-asked=""Is it sunny?|What is the temperature?|""", dom)
        Assert.Contains("<p>Sky: Blue (CF 800)</p>", dom)
        Assert.Contains("<h1 id=""title"">Weather</h1>", dom)
    End Sub
End Class

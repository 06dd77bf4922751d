''' <summary>
''' Drives Form1 as the program joins it, with a resources.resx of the tests' own in the program
''' folder. No test closes Form1: Form1_FormClosing calls KillApp, which would end the run.
''' </summary>
Public Class Form1Tests
    ''' <summary>
    ''' Every test shares this one temp folder, and each test's constructor rewrites its files, so
    ''' what one test leaves on disk is overwritten or deleted before it is read again.
    ''' </summary>
    Dim strFolder As String = Path.Combine(Path.GetTempPath(), "GoalPlannerTests")

    Public Sub New()
        'LEFT AND BOTTOM AD BOXES SHOWN, NOTHING STORED YET
        Directory.CreateDirectory(strFolder)
        ' The relative path on the next line resolves against this working directory, so the decoy
        ' resx lands in strFolder and not beside the program.
        Directory.SetCurrentDirectory(strFolder)
        'A RESX IN THE WORKING DIRECTORY THAT THE PROGRAM MUST NOT READ
        Using resx As New ResXResourceWriter("resources.resx")
            resx.AddResource("txtName", "Working Directory")
        End Using
        ' BaseDirectory is the program folder; the values written here are the ones
        ' Start_ReadsResxAndShowsToday and About_ShowsSoftwareAndCompanyName expect to see on
        ' screen.
        Using resx As New ResXResourceWriter(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "resources.resx"))
            resx.AddResource("txtName", "Test Planner")
            resx.AddResource("txtCompanyName", "Test Company")
            resx.AddResource("chkInsertBottomAd", True)
            resx.AddResource("chkInsertLeftAd", True)
            resx.AddResource("chkInsertRightAd", False)
            resx.AddResource("bottom_png", New Bitmap(728, 90))
            ' The blank bitmaps carry no picture; only their sizes are checked, as 160 by 600 on
            ' the left ad box.
            resx.AddResource("left_png", New Bitmap(160, 600))
        End Using
        ' Passing False means a first run, with no key yet, does not throw; clearing the key makes
        ' every test start without stored settings.
        Microsoft.Win32.Registry.CurrentUser.DeleteSubKeyTree("Software\Goal Planner", False)
    End Sub

    Private Function ShowForm1() As Form1
        Dim frm As New Form1

        frm.Show()
        ' DoEvents runs the window messages queued by Show before any control is read.
        Application.DoEvents()
        Return frm
    End Function

    ''' <summary>
    ''' Shows Form1 with a plan entered, one of its action steps empty.
    ''' </summary>
    Private Function ShowForm1WithPlan() As Form1
        Dim frm As Form1 = ShowForm1()

        frm.dteStartDate.Value = New Date(2026, 1, 2)
        frm.dteTargetDate.Value = New Date(2027, 3, 9)
        frm.txtGoal.Text = " Run a marathon "
        frm.grdActionSteps.Rows.Add("Buy shoes")
        ' The empty step checks that the saved file skips it, since the expected text lists only
        ' the two named steps.
        frm.grdActionSteps.Rows.Add("")
        frm.grdActionSteps.Rows.Add("Train")
        frm.txtMotivation.Text = "Health"
        Return frm
    End Function

    ''' <summary>
    ''' Hands the modal window that action opens to answer, from a timer that ticks inside its loop.
    ''' </summary>
    Private Sub AnswerDialog(ByVal action As Action, ByVal answer As Action(Of Form))
        ' A Windows Forms timer ticks on the UI thread, so its ticks still run while the modal
        ' dialog's own message loop blocks action.
        Dim tmrAnswer As New Timer With {.Interval = 300}

        AddHandler tmrAnswer.Tick, Sub()
                                       For Each frmOpen As Form In Application.OpenForms
                                           If frmOpen.Modal Then
                                               ' Stopping first keeps a later tick from answering
                                               ' the same dialog again while answer runs.
                                               tmrAnswer.Stop()
                                               answer(frmOpen)
                                               Exit For
                                           End If
                                       Next
                                   End Sub
        tmrAnswer.Start()
        ' action returns only after answer has closed the dialog, so the timer can be disposed at
        ' once.
        action()
        tmrAnswer.Dispose()
    End Sub

    <Fact>
    Public Sub Start_ReadsResxAndShowsToday()
        Dim frm As Form1 = ShowForm1()

        Assert.Equal("Test Planner", frm.Text)
        Assert.True(frm.picBottomAd.Visible)
        Assert.True(frm.picLeftAd.Visible)
        Assert.False(frm.picRightAd.Visible)
        Assert.Equal(New Size(160, 600), frm.picLeftAd.Image.Size)
        'LEFT AD AND BOTTOM AD BRANCH
        Assert.Equal(frm.picRightAd.Left + 15, frm.Width)
        Assert.Equal("MM / dd / yyyy", frm.dteStartDate.CustomFormat)
        ' With no stored settings, both pickers start on today's date.
        Assert.Equal(Today, frm.dteStartDate.Value.Date)
        Assert.Equal(Today, frm.dteTargetDate.Value.Date)
        Assert.Equal("", frm.txtGoal.Text)
    End Sub

    <Fact>
    Public Sub Save_WritesThePlanToTheChosenFile()
        Dim frm As Form1 = ShowForm1WithPlan()
        ' Month and day are joined without leading zeros, matching the name the save dialog is
        ' expected to offer.
        Dim strFile As String = Path.Combine(strFolder, Now.Month & "-" & Now.Day & "-" & Now.Year & ".txt")
        Dim strOffered As String = ""

        ' Removing an earlier file makes the final read show only what this click wrote.
        File.Delete(strFile)
        frm.SaveFileDialog1.InitialDirectory = strFolder
        AnswerDialog(Sub()
                         Try
                             frm.btnSave.PerformClick()
                         Catch ex As ComponentModel.Win32Exception
                             'MONO'S PROCESS.START CANNOT HAND THE FILE ON; IT IS WRITTEN BEFORE
                         End Try
                     End Sub,
                     Sub(frmDialog)
                         ' FileName is read while the dialog is still open, so it is the name
                         ' Form1 offered, not one typed in.
                         strOffered = frm.SaveFileDialog1.FileName
                         ' Accepting the dialog saves into InitialDirectory under the offered
                         ' name.
                         frmDialog.AcceptButton.PerformClick()
                     End Sub)

        Assert.Equal(Path.GetFileName(strFile), strOffered)
        ' The goal appears trimmed of its spaces, the empty step is gone, and each underline is as
        ' long as its heading.
        Assert.Equal("------------" & vbNewLine & "Test Planner" & vbNewLine & "------------" & vbNewLine & vbNewLine &
                     "Start Date" & vbNewLine & "----------" & vbNewLine & "1/2/2026" & vbNewLine & vbNewLine &
                     "Target Date" & vbNewLine & "-----------" & vbNewLine & "3/9/2027" & vbNewLine & vbNewLine &
                     "My Goal" & vbNewLine & "-------" & vbNewLine & "Run a marathon" & vbNewLine & vbNewLine &
                     "Action Steps" & vbNewLine & "------------" & vbNewLine & "Buy shoes" & vbNewLine & "Train" & vbNewLine & vbNewLine &
                     "Motivation" & vbNewLine & "----------" & vbNewLine & "Health", File.ReadAllText(strFile))
    End Sub

    <Fact>
    Public Sub About_ShowsSoftwareAndCompanyName()
        Dim frm As Form1 = ShowForm1()
        Dim strShown As String = ""

        AnswerDialog(Sub() frm.AboutToolStripMenuItem.PerformClick(),
                     Sub(frmDialog)
                         Dim frmShown As frmAbout = frmDialog
                         strShown = frmShown.lblSoftwareName.Text & "|" & frmShown.lblCompanyName.Text
                         ' The dialog must be closed here, or the About click never returns.
                         frmShown.btnOK.PerformClick()
                     End Sub)

        Assert.Equal("Test Planner|Test Company", strShown)
    End Sub

    <Fact>
    Public Sub Settings_SavedAtClosingComeBackAtNextStart()
        Dim frm As Form1 = ShowForm1WithPlan()
        'FORM1_FORMCLOSING WOULD END THE RUN, SO ITS SAVESETTINGS IS CALLED ALONE
        GetType(Form1).GetMethod("SaveSettings", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(frm, Nothing)

        ' A fresh Form1 has only the registry to go by, since the constructor cleared it and the
        ' first form just wrote it.
        frm = ShowForm1()
        Assert.Equal(New Date(2026, 1, 2), frm.dteStartDate.Value.Date)
        Assert.Equal(New Date(2027, 3, 9), frm.dteTargetDate.Value.Date)
        ' Settings keep the goal's spaces, unlike the saved file.
        Assert.Equal(" Run a marathon ", frm.txtGoal.Text)
        'MONO'S GRID ADDS AN EMPTY ROW OF ITS OWN WHEN IT IS SHOWN, SO ONLY THE STEPS ARE COMPARED
        Assert.Equal({"Buy shoes", "Train"}, From rowStep As DataGridViewRow In frm.grdActionSteps.Rows Where rowStep.Cells(0).Value <> "" Select CStr(rowStep.Cells(0).Value))
        Assert.Equal("Health", frm.txtMotivation.Text)
    End Sub

    <Fact>
    Public Sub GetStringOccurences_CountsNonOverlappingIgnoringCase()
        Dim frm As New Form1

        ' Case is ignored and a match is skipped past: "aA" at 0 and "aa" at 2 give 2, while "aaa"
        ' holds only one "aa" because the second search starts at index 2.
        Assert.Equal(2, frm.GetStringOccurences("aAaa", "AA"))
        Assert.Equal(1, frm.GetStringOccurences("aaa", "aa"))
        Assert.Equal(0, frm.GetStringOccurences("Goal", "x"))
    End Sub

    <Fact>
    Public Sub ExtractFileFromResource_CopiesTheManifestResource()
        Dim frm As New Form1
        Dim strFile As String = Path.Combine(strFolder, "Form1.resources")
        Dim stmExpected As New MemoryStream

        frm.ExtractFileFromResource("Goal_Planner.Form1.resources", strFile)

        ' Reading the same resource straight from the assembly gives the bytes the extracted file
        ' must match.
        GetType(Form1).Assembly.GetManifestResourceStream("Goal_Planner.Form1.resources").CopyTo(stmExpected)
        Assert.Equal(stmExpected.ToArray(), File.ReadAllBytes(strFile))
    End Sub
End Class

''' <summary>
''' Exercises Form1 through its own controls and through month files kept in a "disk" folder beside
''' the entry assembly. Each in-process test calls Opened to empty that folder, optionally seed this
''' month's CSV and show the form. It then clicks buttons or menu items found by name, and checks
''' the DataTable bound to the grid and the lines in the file. Two tests start the program as a
''' separate mono process instead: one checks the /d switch, and one checks that a plain launch
''' stays running.
''' </summary>
Public Class Form1Tests

    ''' <summary>
    ''' Opened deletes this folder recursively, so it holds only what a test or the form has just
    ''' written.
    ''' </summary>
    Dim strDisk As String = Path.Combine(Path.GetDirectoryName(Reflection.Assembly.GetEntryAssembly.Location), "disk")

    Function MonthFile(ByVal datMonth As Date) As String
        ' A machine named PC1 in December 2026 gives disk\PC1_202612.csv.
        Return Path.Combine(strDisk, Environment.MachineName & "_" & datMonth.ToString("yyyyMM") & ".csv")
    End Function

    Function Grid(ByVal frm As Form) As DataTable
        ' Find searches nested controls, and indexing (0) throws when no control has that name.
        Return CType(frm.Controls.Find("Dgv", True)(0), DataGridView).DataSource
    End Function

    Sub Click(ByVal frm As Form, ByVal strName As String)
        CType(frm.Controls.Find(strName, True)(0), Button).PerformClick()
    End Sub

    Sub ClickMenu(ByVal frm As Form, ByVal strMenu As String, ByVal strItem As String)
        Dim msMenu As MenuStrip = frm.Controls.Find("MenuStrip2", True)(0)
        CType(msMenu.Items(strMenu), ToolStripMenuItem).DropDownItems(strItem).PerformClick()
    End Sub

    ' Starts from an empty disk folder, writes this month's file when lines are given, and opens Form1.
    Function Opened(ByVal ParamArray strLines() As String) As Form1
        ' Clearing first keeps a file left by an earlier test from being read at startup.
        If Directory.Exists(strDisk) Then Directory.Delete(strDisk, True)
        ' Without lines the folder stays absent, so the form starts with no file for this month.
        If strLines.Length > 0 Then
            Directory.CreateDirectory(strDisk)
            ' The file is named from Now, matching the month the form opens on.
            File.WriteAllLines(MonthFile(Now), strLines)
        End If
        Dim frm As New Form1
        frm.Show()
        Return frm
    End Function

    <Fact>
    Sub StartShowsThisMonthsFile()
        ' One header line and two data lines give two grid rows, so the header is not counted as a
        ' row.
        Dim frm As Form1 = Opened("DAY,TIME,C(Total),C(Free),C(%)", "2026/12/01,09:00,100,40,60", "2026/12/02,09:00,100,39,61")
        Assert.Equal(2, Grid(frm).Rows.Count)
        Assert.Equal("C(Free)", Grid(frm).Columns(3).ColumnName)
        ' The cell compares equal to the string "39", so values load as text.
        Assert.Equal("39", Grid(frm).Rows(1)(3))
        frm.Close()
        Dim prcMiredex As Process = Process.Start("mono", """" & GetType(Form1).Assembly.Location & """")
        ' Without arguments the program is still running after five seconds; the process is then
        ' killed so it does not linger.
        Assert.False(prcMiredex.WaitForExit(5000))
        prcMiredex.Kill()
    End Sub

    <Fact>
    Sub CloseButtonAndExitMenuCloseTheWindow()
        Dim frm As Form1 = Opened()
        Click(frm, "BtEnd")
        Assert.True(frm.IsDisposed)
        frm = Opened()
        ClickMenu(frm, "ファイルToolStripMenuItem", "終了ToolStripMenuItem")
        Assert.True(frm.IsDisposed)
    End Sub

    <Fact>
    Sub FreeSpaceMakesTheFileWithHeaderThenAppends()
        Dim frm As Form1 = Opened()
        Click(frm, "BtRunNow")
        Dim strLines() As String = File.ReadAllLines(MonthFile(Now))
        Assert.Equal(2, strLines.Length)
        ' Each drive adds a Total, Free and % column after DAY and TIME.
        Assert.Matches("^DAY,TIME(,[^,]+\(Total\),[^,]+\(Free\),[^,]+\(%\))+$", strLines(0))
        Assert.Equal(strLines(0).Split(","c).Length, strLines(1).Split(","c).Length)
        ' The date uses the current culture's short date pattern.
        Assert.StartsWith(Today.ToString("d") & ",", strLines(1))
        Click(frm, "BtRunNow")
        strLines = File.ReadAllLines(MonthFile(Now))
        Assert.Equal(3, strLines.Length)
        ' The second run appends a data row without repeating the header.
        Assert.DoesNotMatch("^DAY", strLines(2))
        Assert.Equal(2, Grid(frm).Rows.Count)
        frm.Close()
    End Sub

    <Fact>
    Sub GridWidensToTheCurrentDrivesHeader()
        ' A header with only DAY and TIME is narrower than the row a run writes, which lands at
        ' index 2.
        Dim frm As Form1 = Opened("DAY,TIME", "2026/12/01,09:00")
        Click(frm, "BtRunNow")
        Dim strRow As String = File.ReadAllLines(MonthFile(Now))(2)
        ' The grid takes the new row's width and renames column 2 from the drive header.
        Assert.Equal(strRow.Split(","c).Length, Grid(frm).Columns.Count)
        Assert.EndsWith("(Total)", Grid(frm).Columns(2).ColumnName)
        Assert.Equal(2, Grid(frm).Rows.Count)
        frm.Close()
    End Sub

    <Fact>
    Sub RowLongerThanTheHeaderStopsTheRowsWithAMessage()
        ' The message box is modal; a timer ticking in its loop notes its title and closes it.
        Dim strTitle As String = ""
        Dim tmrMessage As New Timer With {.Interval = 100}
        AddHandler tmrMessage.Tick, Sub()
                                        For Each frmOpen As Form In Application.OpenForms
                                            ' The first modal form found is the message box; its
                                            ' title is kept before it is closed.
                                            If frmOpen.Modal Then strTitle = frmOpen.Text : frmOpen.Close() : Exit For
                                        Next
                                    End Sub
        tmrMessage.Start()
        ' The third line has three fields against a two-field header.
        Dim frm As Form1 = Opened("DAY,TIME", "2026/12/01,09:00", "2026/12/02,09:00,extra", "2026/12/03,09:00")
        tmrMessage.Stop()
        Assert.Equal("エラー", strTitle)
        ' Only the row before the long one loads; the row after it is dropped as well.
        Assert.Equal(1, Grid(frm).Rows.Count)
        frm.Close()
    End Sub

    <Fact>
    Sub ArrowsPageToMonthsThatHaveAFile()
        Dim frm As Form1 = Opened("DAY,TIME", "2026/12/01,09:00")
        ' Last month's file is written after the form opened on this month.
        File.WriteAllLines(MonthFile(Now.AddMonths(-1)), {"DAY,TIME", "2026/11/01,09:00", "2026/11/02,09:00"})
        Click(frm, "BtnLeft")
        Assert.Equal(2, Grid(frm).Rows.Count)
        ' No earlier month has a file, so a second Left stays on last month's two rows.
        Click(frm, "BtnLeft")
        Assert.Equal(2, Grid(frm).Rows.Count)
        ' Right goes back to this month's single row.
        Click(frm, "BtnRight")
        Assert.Equal(1, Grid(frm).Rows.Count)
        frm.Close()
    End Sub

    <Fact>
    Sub SlashDWritesOneRowAndCloses()
        If Directory.Exists(strDisk) Then Directory.Delete(strDisk, True)
        Dim prcMiredex As Process = Process.Start("mono", """" & GetType(Form1).Assembly.Location & """ /d")
        ' With /d the process exits on its own; the file then holds a header and one row.
        Assert.True(prcMiredex.WaitForExit(60000))
        Assert.Equal(2, File.ReadAllLines(MonthFile(Now)).Length)
    End Sub

    <Fact>
    Sub VersionMenuOpensTheVersionWindow()
        Dim frm As Form1 = Opened()
        ClickMenu(frm, "ヘルプToolStripMenuItem", "バージョン情報ToolStripMenuItem1")
        Dim frmAbout As Form = Application.OpenForms("AboutMiredex")
        Assert.Equal("バージョン情報", frmAbout.Text)
        ' The label text contains the entry assembly's version, as set when the window loads.
        Assert.Contains(GetType(Form1).Assembly.GetName.Version.ToString, frmAbout.Controls("LblVersion").Text)
        frmAbout.Close()
        frm.Close()
    End Sub

End Class

' The window is driven as a user drives it; tests share the recorded data path, so none runs beside another.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Each test builds its own DataFolder; where both are in one Using, the window is disposed before
''' the folder, so the folder is deleted only after the window has closed.
''' </summary>
Public Class ExportWindowTests

    <Fact>
    Public Sub StartShowsTitleCompaniesAndTheLastExtractedPeriod()
        Using data As New DataFolder()
            ' Not the period that the list selects by itself, so that the selection comes from the file.
            Dim lastExtracted As String = Directory.GetDirectories(data.Company)(0)
            File.WriteAllText(Path.Combine(data.Root, "ExportFile.tmp"), lastExtracted & vbCrLf)
            Using window = data.Open()
                Assert.Equal("ADPTimesaver Export    Version: 1.0.0", window.Text)
                Assert.Equal({"Acme Corp", "Other"}, window.cboxCompany.Items.Cast(Of DataRowView).Select(Function(r) CStr(r("NameCompany"))))
                Assert.Equal("Acme Corp", window.cboxCompany.Text)
                ' Only the folder's last name is shown, not the full path written to
                ' ExportFile.tmp.
                Assert.Equal(Path.GetFileName(lastExtracted), window.cboxPayPeriods.Text)
                ' With nothing saved, the file location defaults to an Export folder under the
                ' recorded data path.
                Assert.Equal(Path.Combine(data.Root, "Export"), window.TxtFileLocation.Text)
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub StartWithoutARecordedDataPathFindsNone()
        Using data As New DataFolder()
            ' This DeleteValue throws if the value is missing; Dispose later deletes with
            ' throwOnMissing False, so it does not fail on the value already removed here.
            Registry.CurrentUser.OpenSubKey("Software\tpCentral", True).DeleteValue("DataPath")
            ' TPGetDataPath reports a missing value by returning False, not by throwing.
            Assert.False(tpADPTimeSaverMod.TPGetDataPath())
        End Using
    End Sub

    <Fact>
    Public Sub ChoosingACompanyListsItsPayPeriods()
        Using data As New DataFolder(), window = data.Open()
            ' Setting Text selects the item by name; "Other" has no folder under the data path, so
            ' the list holds only the placeholder.
            window.cboxCompany.Text = "Other"
            Assert.Equal({"No Extracted Pay Period"}, window.cboxPayPeriods.Items.Cast(Of String))
            window.cboxCompany.Text = "Acme Corp"
            ' Both folders are listed, the empty one as well as the one holding tpData.mdb; the
            ' list is sorted first because directory order is not fixed.
            Assert.Equal({"2026-11-29", "2026-12-13"}, window.cboxPayPeriods.Items.Cast(Of String).OrderBy(Function(p) p))
        End Using
    End Sub

    <Fact>
    Public Sub BrowseCancelledKeepsTheLocation()
        Using data As New DataFolder(), window = data.Open()
            ' The timer closes the folder box before any choice is made, which counts as
            ' cancelling it.
            DataFolder.Answer(Sub() window.BtnBrowse.PerformClick())
            Assert.Equal(Path.Combine(data.Root, "Export"), window.TxtFileLocation.Text)
        End Using
    End Sub

    <Fact>
    Public Sub ExportWritesALinePerNonZeroPayCodeOfTheCompanysActiveProfiles()
        Using data As New DataFolder(), window = data.Open()
            Dim messages = DataFolder.Answer(Sub() window.BtnExport.PerformClick())
            Assert.Equal({"The export was created successfully!"}, messages)
            ' Only Ann Able appears: Ben Idle is inactive and Cy Other belongs to the other
            ' company. Zero totals (OT2 and holiday) give no line. The amounts are the minutes as
            ' hours with two decimals and no point: 450 gives 7.50, written 750; 90 gives 150, 480
            ' gives 800 and 30 gives 050. Lines follow the column order Regular, OT1, Vac, Sick.
            Assert.Equal({"018,0,1001,121326,2359,1,0,,,,0,1,750,0",
                          "018,0,1001,121326,2359,1,0,,,,0,2,150,0",
                          "018,0,1001,121326,2359,1,0,,,,0,5,800,0",
                          "018,0,1001,121326,2359,1,0,,,,0,4,050,0"},
                         File.ReadAllLines(Path.Combine(data.Root, "Export", "Export.csv")))
        End Using
    End Sub

    <Fact>
    Public Sub ExportStopsAtAnActiveProfileWithoutAltIDKeepingEarlierLines()
        Using data As New DataFolder()
            ' Dee gets idxProfile 4, after Ann's 1, so Ann's lines are already written when the
            ' missing AltID is reached.
            data.Sql(Path.Combine(data.Period, "tpData.mdb"), "INSERT INTO tblProfile VALUES (4, 1, 'Dee NoID', NULL, 1); INSERT INTO tblTotals VALUES (4, 60, 0, 0, 0, 0, 0);")
            Using window = data.Open()
                Dim messages = DataFolder.Answer(Sub() window.BtnExport.PerformClick())
                Assert.Equal({"Employee 'Dee NoID' does not have a valid Alternative ID number" & vbLf & vbTab & "check the employee profile in Configuration Manager",
                              "Export was not successful!"}, messages)
                ' Ann's four lines stay in the file after the failure.
                Assert.Equal(4, File.ReadAllLines(Path.Combine(data.Root, "Export", "Export.csv")).Length)
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub ExportWithoutAFileNameOrReadablePeriodSaysSoAndWritesNothing()
        Using data As New DataFolder(), window = data.Open()
            ' A single space counts as no name.
            window.TxtFileName.Text = " "
            Assert.Equal({"You must enter a name for the file to continue."}, DataFolder.Answer(Sub() window.BtnExport.PerformClick()))
            window.TxtFileName.Text = "Export.csv"
            window.cboxCompany.Text = "Other"
            ' "Other" selects the placeholder period, which has no tpData.mdb to read; only the
            ' second of the two messages is checked.
            Dim messages = DataFolder.Answer(Sub() window.BtnExport.PerformClick())
            Assert.Equal(2, messages.Count)
            Assert.Equal("Export was not successful!", messages(1))
            ' GetFiles throws on a missing folder, so the Export folder must exist here; the check
            ' is that no file was written into it.
            Assert.Empty(Directory.GetFiles(Path.Combine(data.Root, "Export")))
        End Using
    End Sub

    <Fact>
    Public Sub CloseSavesTheDefinitionsThatTheNextStartLoads()
        Using data As New DataFolder()
            Using window = data.Open()
                window.TxtFileLocation.Text = "/saved/location"
                window.TxtFileName.Text = "Saved.csv"
                Dim codes = {window.TxtRegular, window.TxtOT1, window.TxtOT2, window.TxtVac, window.TxtHoliday, window.TxtSick}
                For i = 0 To 5
                    codes(i).Text = "C" & i
                Next
                ' The save method is called directly, not through closing the window.
                window.SetADPTimeSaverDefinitions()
            End Using
            ' A new window on the same data folder reads back all eight saved values.
            Using window = data.Open()
                Assert.Equal({"/saved/location", "Saved.csv", "C0", "C1", "C2", "C3", "C4", "C5"},
                             {window.TxtFileLocation.Text, window.TxtFileName.Text, window.TxtRegular.Text, window.TxtOT1.Text,
                              window.TxtOT2.Text, window.TxtVac.Text, window.TxtHoliday.Text, window.TxtSick.Text})
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub CheckForUpdatesStartsTheUpdaterOrSaysItCannot()
        Dim updater = Path.Combine(Application.StartupPath, "Payroll Export Updaters", "Exp_ADP_Timesaver_Updater.exe")
        Dim started = Path.GetTempFileName()
        ' GetTempFileName creates the file, so it is deleted first, and its reappearance shows
        ' that the updater ran.
        File.Delete(started)
        Directory.CreateDirectory(Path.GetDirectoryName(updater))
        ' The updater here is a shell script that writes its arguments to that file; chmod makes
        ' it executable.
        File.WriteAllText(updater, "#!/bin/sh" & vbLf & "echo ""$@"" > '" & started & "'" & vbLf)
        Process.Start("chmod", "+x """ & updater & """").WaitForExit()
        Using data As New DataFolder(), window = data.Open()
            window.btnUpdates.PerformClick()
            Dim waited = Stopwatch.StartNew()
            ' The updater runs as a separate process, so the test polls for up to 10 seconds
            ' instead of waiting on it.
            While Not File.Exists(started) AndAlso waited.ElapsedMilliseconds < 10000
                Threading.Thread.Sleep(100)
            End While
            ' Trim drops the newline that echo adds.
            Assert.Equal("/checknow", File.ReadAllText(started).Trim())
            File.Delete(started)
            File.Delete(updater)
            Directory.Delete(Path.GetDirectoryName(updater))
            ' With the updater removed, the click shows two message boxes, and the second reports
            ' the launch failure.
            Dim messages = DataFolder.Answer(Sub() window.btnUpdates.PerformClick())
            Assert.Equal(2, messages.Count)
            Assert.StartsWith("Failed to launch ADP Timesaver Updater.", messages(1))
        End Using
    End Sub
End Class

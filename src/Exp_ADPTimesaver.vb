''' <summary>
''' Exports one extracted pay period's employee hours as comma-separated pay-code lines. On load it
''' points the stored connection string at the main database, lists the companies and their
''' pay-period folders, and restores the output location, file name and six pay codes from a
''' definition file. Export first repoints that stored string at the chosen period's tpData.mdb to
''' read the period dates. NavigateRecords then reads profiles and totals through the same setting,
''' so the two must run in that order. Closing writes the text boxes back to the definition file
''' before the program ends.
''' </summary>
Public Class Exp_ADPTimesaver
    Dim tpConnection As New OleDb.OleDbConnection
    Dim tpDataSet As New DataSet
    Dim tpDataAdaptor As New OleDb.OleDbDataAdapter
    Dim tpSql As String
    ''' <summary>
    ''' Folder of the chosen pay period. On load it starts empty and goes through tpGetExportFileTmp
    ''' to UpdatePayPeriodList. On export it is rebuilt from the data root, company name and
    ''' pay-period name.
    ''' </summary>
    Dim tpPayPeriodFileName As String
    Dim DefinitionFileName As String
    ''' <summary>
    ''' Full path of the settings file under Root\ExportDef. Load sets it before
    ''' GetADPTimeSaverDefinitions reads it, and SetADPTimeSaverDefinitions overwrites it.
    ''' </summary>
    Dim tpDefinitionFileName As String
    ''' <summary>
    ''' Period start and end, filled ByRef by tpGetPeriodDates; only the end is used, as the date
    ''' and time on every export line.
    ''' </summary>
    Dim tpBeginPP As DateTime
    Dim tpEndPP As DateTime

    Private Sub BtnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClose.Click
        ' End stops the program at once, so the definitions are written first; in the code shown,
        ' this button is where the text boxes get saved.
        SetADPTimeSaverDefinitions()
        End
    End Sub

    Private Sub BtnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnBrowse.Click

        ' The dialog opens at the current location, and SelectedPath is copied back without
        ' checking the result, so a cancelled dialog leaves the location as it was.
        FolderBrowser.SelectedPath = TxtFileLocation.Text
        FolderBrowser.ShowDialog()
        TxtFileLocation.Text = FolderBrowser.SelectedPath

    End Sub

    Private Sub BtnExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExport.Click
        'Calls the NavigateRecords function to write the export file    
        tpPayPeriodFileName = IO.Path.Combine(tpDataPath.Root, cboxCompany.Text)
        ' Example: root Root, company CoA and period PP7 give Root\CoA\PP7, the folder whose
        ' tpData.mdb supplies the dates.
        tpPayPeriodFileName = IO.Path.Combine(tpPayPeriodFileName, cboxPayPeriods.Text)
        ' When the period dates cannot be read, tpGetPeriodDates says why and the export is skipped.
        If tpGetPeriodDates(tpPayPeriodFileName, tpBeginPP, tpEndPP) Then
            ' NavigateRecords reads through the connection string that tpGetPeriodDates just
            ' saved, so it sees this pay period's database and not the one chosen on load.
            NavigateRecords()
        End If
    End Sub


    ''' <summary>
    ''' Returns True only after both dates are read. The new connection string is saved to
    ''' My.Settings, so it outlasts this call and redirects every later read that takes its string
    ''' from the settings.
    ''' </summary>
    Function tpGetPeriodDates(ByVal PPPath As String, ByRef TBegin As Date, ByRef TEnd As Date) As Boolean

        Dim tpDataTable As DataTable

        tpGetPeriodDates = False
        'Get pay period dates from PP clock database
        Try
            My.Settings.Item("TPDataConnectionString") = (TPChangeDatabaseDataSource(My.Settings.Item("TPDataConnectionString"), PPPath & "\tpData.mdb"))
            My.Settings.Save()
            taExtSystem.Connection.ConnectionString = My.Settings.Item("TPDataConnectionString")
            taExtSystem.Fill(DsExtractData.tblSystem)
            tpDataTable = DsExtractData.tblSystem
            ' Only the first tblSystem row is read. An empty table throws here, and the Catch
            ' shows the error and returns False.
            TBegin = tpDataTable.Rows(0)("StartDatePeriod")
            TEnd = tpDataTable.Rows(0)("EndDatePeriod")
            tpGetPeriodDates = True
        Catch ex As Exception
            ' Any failure ends here with two message boxes and a False result: a missing database,
            ' an empty table, or a value that cannot become a Date.
            MsgBox(ex.Message)
            MsgBox("Export was not successful!", MsgBoxStyle.Critical)
        End Try

    End Function

    ''' <summary>
    ''' Writes one line per employee and hour category with a positive amount, for active profiles
    ''' of the selected company only. It depends on tpEndPP and on the connection string set by
    ''' tpGetPeriodDates, which BtnExport_Click runs first.
    ''' </summary>
    Private Sub NavigateRecords()
        'Establishes connection to company profile table

        Dim cnt As Object
        Dim tpDataTable As DataTable
        Dim tpADPRecord As tpADPTimeSaverMod.tpADPTimesaverRec
        Dim varName As Object
        Dim PPCode As Double


        taExtProfile.Connection.ConnectionString = My.Settings.Item("TPDataConnectionString")
        ' SelectedValue is the company key that FillByPtrCompany filters on, so only that
        ' company's profiles load into tblProfile.
        PPCode = cboxCompany.SelectedValue
        taExtProfile.FillByPtrCompany(DsExtractData.tblProfile, PPCode)

        tpDataTable = DsExtractData.tblProfile
        taTotals.Connection.ConnectionString = My.Settings.Item("TPDataConnectionString")
        Dim idxProfile As Double
        Dim tpDelimiter As String = ","
        ' The output folder is created before the file-name check, so an empty name still leaves
        ' the new folder behind.
        If IO.Directory.Exists(TxtFileLocation.Text) = False Then
            IO.Directory.CreateDirectory(TxtFileLocation.Text)
        End If
        'Change output file to allow more choice
        If TxtFileName.Text.Trim = "" Then
            MsgBox("You must enter a name for the file to continue.", MsgBoxStyle.Information, "Export Error")
            Exit Sub
        End If
        Dim tpOutputFile As Object = IO.Path.Combine(TxtFileLocation.Text, TxtFileName.Text)
        ' CreateText replaces any existing file of that name; from here on every exit path closes
        ' the writer through the Finally block.
        Dim tpOutFile As IO.StreamWriter = IO.File.CreateText(tpOutputFile)

        Try
            For cnt = 0 To tpDataTable.Rows.Count - 1
                idxProfile = tpDataTable.Rows(cnt).Item("idxProfile")
                ' Inactive profiles are skipped entirely, with no line and no message.
                If tpDataTable.Rows(cnt).Item("Active") = True Then
                    With tpADPRecord
                        .RecType = "018" ' Cannot be changed for any company
                        .ProcessType = "0" ' Edited this to make field accurate
                        If Not IsDBNull(tpDataTable.Rows(cnt).Item("AltID")) Then
                            .BadgeNumber = tpDataTable.Rows(cnt).Item("AltID")
                        Else
                            .BadgeNumber = ""
                        End If
                        ' Both come from the period end: MMddyy gives six digits and HHmm a
                        ' 24-hour time, so an end at 5:00 PM writes 1700.
                        .PayCodeDate = Format(tpEndPP, "MMddyy")
                        .PayCodeTime = Format(tpEndPP, "HHmm")
                        .HomeSiteDeptPos = "1"
                        .TransferCode = "0"
                        .SiteCode = ""
                        .DeptCode = ""
                        .PosCode = ""
                        .SupervisorPunch = "0"
                        .Qualifier = 0 ' Not used for ADP Timesaver exports
                        'Ensures that the Alt ID field contains data before processing employee hours
                        If .BadgeNumber <> "" Then
                            ' Only the first totals row for the profile is used; a profile with no
                            ' totals row writes no lines and raises no error.
                            taTotals.FillByPtrProfile(DsExtractData.tblTotals, idxProfile)
                            Dim tpTotalsTable As DataTable = DsExtractData.tblTotals
                            If tpTotalsTable.Rows.Count > 0 Then
                                ' Totals are in minutes. Each one is divided by 60, formatted to
                                ' two decimals, and the point is then removed, so 495 minutes
                                ' gives 8.25 and is written as 825, and 30 minutes gives 0.50,
                                ' written as 050.
                                Dim tpTotalsRow As DataRow = tpTotalsTable.Rows(0)
                                'All imported wage codes must be mapped to codes used in LordaRia
                                .HourPayCodeAmount = Format(tpTotalsRow.Item("RegularTotal") / 60, "0.00")
                                .HourPayCodeAmount = .HourPayCodeAmount.Replace(".", "")
                                .PayCode = TxtRegular.Text
                                ' The amount is still a string here and the comparison converts it
                                ' to a number, so a zero total (000) writes no line, and neither
                                ' does a negative one (-30 minutes gives -050).
                                If .HourPayCodeAmount > 0 Then
                                    ' Each line has 14 comma-separated fields in this order; with
                                    ' the empty site, department and position codes it reads
                                    ' 018,0,badge,MMddyy,HHmm,1,0,,,,0,paycode,825,0.
                                    tpOutFile.WriteLine(.RecType & tpDelimiter & _
                                    .ProcessType & tpDelimiter & _
                                    .BadgeNumber & tpDelimiter & _
                                    .PayCodeDate & tpDelimiter & _
                                    .PayCodeTime & tpDelimiter & _
                                    .HomeSiteDeptPos & tpDelimiter & _
                                    .TransferCode & tpDelimiter & _
                                    .SiteCode & tpDelimiter & _
                                    .DeptCode & tpDelimiter & _
                                    .PosCode & tpDelimiter & _
                                    .SupervisorPunch & tpDelimiter & _
                                    .PayCode & tpDelimiter & _
                                    .HourPayCodeAmount & tpDelimiter & _
                                    .Qualifier)
                                End If
                                ' The same steps repeat for each category in a fixed order:
                                ' regular, OT1, OT2, vacation, holiday and sick. Each category
                                ' uses the pay code from its own text box. The record is reused,
                                ' so only PayCode and the amount change between an employee's
                                ' lines.
                                .HourPayCodeAmount = Format(tpTotalsRow.Item("OT1") / 60, "0.00")
                                .HourPayCodeAmount = .HourPayCodeAmount.Replace(".", "")
                                .PayCode = TxtOT1.Text
                                If .HourPayCodeAmount > 0 Then
                                    tpOutFile.WriteLine(.RecType & tpDelimiter & _
                                    .ProcessType & tpDelimiter & _
                                    .BadgeNumber & tpDelimiter & _
                                    .PayCodeDate & tpDelimiter & _
                                    .PayCodeTime & tpDelimiter & _
                                    .HomeSiteDeptPos & tpDelimiter & _
                                    .TransferCode & tpDelimiter & _
                                    .SiteCode & tpDelimiter & _
                                    .DeptCode & tpDelimiter & _
                                    .PosCode & tpDelimiter & _
                                    .SupervisorPunch & tpDelimiter & _
                                    .PayCode & tpDelimiter & _
                                    .HourPayCodeAmount & tpDelimiter & _
                                    .Qualifier)
                                End If
                                .HourPayCodeAmount = Format(tpTotalsRow.Item("OT2") / 60, "0.00")
                                .HourPayCodeAmount = .HourPayCodeAmount.Replace(".", "")
                                .PayCode = TxtOT2.Text
                                If .HourPayCodeAmount > 0 Then
                                    tpOutFile.WriteLine(.RecType & tpDelimiter & _
                                    .ProcessType & tpDelimiter & _
                                    .BadgeNumber & tpDelimiter & _
                                    .PayCodeDate & tpDelimiter & _
                                    .PayCodeTime & tpDelimiter & _
                                    .HomeSiteDeptPos & tpDelimiter & _
                                    .TransferCode & tpDelimiter & _
                                    .SiteCode & tpDelimiter & _
                                    .DeptCode & tpDelimiter & _
                                    .PosCode & tpDelimiter & _
                                    .SupervisorPunch & tpDelimiter & _
                                    .PayCode & tpDelimiter & _
                                    .HourPayCodeAmount & tpDelimiter & _
                                    .Qualifier)
                                End If
                                .HourPayCodeAmount = Format(tpTotalsRow.Item("VacTotal") / 60, "0.00")
                                .HourPayCodeAmount = .HourPayCodeAmount.Replace(".", "")
                                .PayCode = TxtVac.Text
                                If .HourPayCodeAmount > 0 Then
                                    tpOutFile.WriteLine(.RecType & tpDelimiter & _
                                    .ProcessType & tpDelimiter & _
                                    .BadgeNumber & tpDelimiter & _
                                    .PayCodeDate & tpDelimiter & _
                                    .PayCodeTime & tpDelimiter & _
                                    .HomeSiteDeptPos & tpDelimiter & _
                                    .TransferCode & tpDelimiter & _
                                    .SiteCode & tpDelimiter & _
                                    .DeptCode & tpDelimiter & _
                                    .PosCode & tpDelimiter & _
                                    .SupervisorPunch & tpDelimiter & _
                                    .PayCode & tpDelimiter & _
                                    .HourPayCodeAmount & tpDelimiter & _
                                    .Qualifier)
                                End If
                                .HourPayCodeAmount = Format(tpTotalsRow.Item("HolTotal") / 60, "0.00")
                                .HourPayCodeAmount = .HourPayCodeAmount.Replace(".", "")
                                .PayCode = TxtHoliday.Text
                                If .HourPayCodeAmount > 0 Then
                                    tpOutFile.WriteLine(.RecType & tpDelimiter & _
                                    .ProcessType & tpDelimiter & _
                                    .BadgeNumber & tpDelimiter & _
                                    .PayCodeDate & tpDelimiter & _
                                    .PayCodeTime & tpDelimiter & _
                                    .HomeSiteDeptPos & tpDelimiter & _
                                    .TransferCode & tpDelimiter & _
                                    .SiteCode & tpDelimiter & _
                                    .DeptCode & tpDelimiter & _
                                    .PosCode & tpDelimiter & _
                                    .SupervisorPunch & tpDelimiter & _
                                    .PayCode & tpDelimiter & _
                                    .HourPayCodeAmount & tpDelimiter & _
                                    .Qualifier)
                                End If
                                .HourPayCodeAmount = Format(tpTotalsRow.Item("SickTotal") / 60, "0.00")
                                .HourPayCodeAmount = .HourPayCodeAmount.Replace(".", "")
                                .PayCode = TxtSick.Text
                                If .HourPayCodeAmount > 0 Then
                                    tpOutFile.WriteLine(.RecType & tpDelimiter & _
                                    .ProcessType & tpDelimiter & _
                                    .BadgeNumber & tpDelimiter & _
                                    .PayCodeDate & tpDelimiter & _
                                    .PayCodeTime & tpDelimiter & _
                                    .HomeSiteDeptPos & tpDelimiter & _
                                    .TransferCode & tpDelimiter & _
                                    .SiteCode & tpDelimiter & _
                                    .DeptCode & tpDelimiter & _
                                    .PosCode & tpDelimiter & _
                                    .SupervisorPunch & tpDelimiter & _
                                    .PayCode & tpDelimiter & _
                                    .HourPayCodeAmount & tpDelimiter & _
                                    .Qualifier)
                                End If
                            End If
                        Else
                            ' A blank or null AltID on an active profile stops the whole export at
                            ' that employee; lines already written for earlier employees stay in
                            ' the file.
                            varName = tpDataTable.Rows(cnt).Item("NameLong")
                            Dim msg = "Employee '" & varName & "' does not have a valid Alternative ID number" & vbLf & vbTab & "check the employee profile in Configuration Manager"
                            MsgBox(msg, MsgBoxStyle.OkOnly, "LordaRia Export")
                            MsgBox("Export was not successful!", MsgBoxStyle.Critical)
                            ' Closing here and again in Finally does no harm, since closing a
                            ' StreamWriter that is already closed has no effect.
                            tpOutFile.Close()
                            Exit Sub
                        End If
                    End With
                End If
            Next
        Finally
            ' An exception inside the loop passes through here, which closes the file, and then
            ' leaves this method with no message of its own. The success message below appears
            ' only when the loop runs to its end.
            tpOutFile.Close()
        End Try
        MsgBox("The export was created successfully!", MsgBoxStyle.Information, "Successful Export")
    End Sub

    ''' <summary>
    ''' Restores the saved values over the defaults Load has just set. Lines are read by position,
    ''' in the order SetADPTimeSaverDefinitions writes them: index 0 is the version tag, 1 the
    ''' separator line, and 2 to 9 the eight values.
    ''' </summary>
    Sub GetADPTimeSaverDefinitions()
        Dim dxList() As String
        Dim FileDir As String
        Dim MyFile As String
        ' The ExportDef folder is created even when no file exists yet, so the first save from the
        ' close button has a folder to write into.
        FileDir = IO.Directory.GetParent(tpDefinitionFileName).FullName
        If Not IO.Directory.Exists(FileDir) Then
            IO.Directory.CreateDirectory(FileDir)
        End If
        If IO.File.Exists(tpDefinitionFileName) Then
            Try
                MyFile = tpReadFile(tpDefinitionFileName)
                ' Each value is trimmed, so spaces or a line-feed left over from the split do not
                ' reach the text boxes.
                dxList = MyFile.Split(vbCrLf)
                ' A file that ends before index 9 stops at the first missing index. Boxes filled
                ' before that point keep the file's values and the rest keep their defaults. The
                ' empty Catch hides the error.
                TxtFileLocation.Text = dxList(2).Trim
                TxtFileName.Text = dxList(3).Trim
                TxtRegular.Text = dxList(4).Trim
                TxtOT1.Text = dxList(5).Trim
                TxtOT2.Text = dxList(6).Trim
                TxtVac.Text = dxList(7).Trim
                TxtHoliday.Text = dxList(8).Trim
                TxtSick.Text = dxList(9).Trim
            Catch
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Overwrites the definition file with a version line, a separator line and the eight text-box
    ''' values, one per line. Adding or reordering a line means changing the indexes in
    ''' GetADPTimeSaverDefinitions too. Any error is swallowed, so a failed save is silent.
    ''' </summary>
    Sub SetADPTimeSaverDefinitions()
        Try
            Dim FileOut As Object = IO.File.CreateText(tpDefinitionFileName)
            FileOut.WriteLine("V1.00")
            FileOut.WriteLine("*******************************")
            FileOut.WriteLine(TxtFileLocation.Text)
            FileOut.WriteLine(TxtFileName.Text)
            FileOut.WriteLine(TxtRegular.Text)
            FileOut.WriteLine(TxtOT1.Text)
            FileOut.WriteLine(TxtOT2.Text)
            FileOut.WriteLine(TxtVac.Text)
            FileOut.WriteLine(TxtHoliday.Text)
            FileOut.WriteLine(TxtSick.Text)
            FileOut.Close()
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' The match is exact and case-sensitive: only "True" gives True, while "true" or "TRUE" give
    ''' False.
    ''' </summary>
    Function ToBoolean(ByVal S As String) As Boolean
        If S = "True" Then
            ToBoolean = True
        Else
            ToBoolean = False
        End If
    End Function

    ''' <summary>
    ''' The connection string must point at the main database before the adapters take it. The
    ''' company list must be filled before UpdatePayPeriodList reads cboxCompany. The default
    ''' location and file name are set before GetADPTimeSaverDefinitions may replace them.
    ''' </summary>
    Private Sub Exp_LordaRia_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = GetProgramTitle()
        If TPGetDataPath() = True Then
            TxtFileLocation.Text = IO.Path.Combine(tpDataPath.Root, "Export")
            TxtFileName.Text = "Export.csv"
            ' This resets the stored connection string to the main database named by
            ' tpDataPath.Database, replacing any pay-period database an earlier export left in the
            ' settings.
            My.Settings.Item("TPDataConnectionString") = (TPChangeDatabaseDataSource(My.Settings.Item("TPDataConnectionString"), tpDataPath.Database))
            My.Settings.Save()
            taCompany.Connection.ConnectionString = My.Settings.Item("TPDataConnectionString")
            taTotals.Connection.ConnectionString = My.Settings.Item("TPDataConnectionString")
            taExtProfile.Connection.ConnectionString = My.Settings.Item("TPDataConnectionString")
            taExtSystem.Connection.ConnectionString = My.Settings.Item("TPDataConnectionString")
            taCompany.Fill(DsTPData.tblCompany)
            tpPayPeriodFileName = ""
            ' Whatever tpPayPeriodFileName holds after tpGetExportFileTmp decides whether
            ' UpdatePayPeriodList preselects a company and period.
            tpGetExportFileTmp(tpPayPeriodFileName)
            UpdatePayPeriodList(tpPayPeriodFileName)
            tpDefinitionFileName = IO.Path.Combine(tpDataPath.Root, "ExportDef\TP_ADP Timesaver.def")
            GetADPTimeSaverDefinitions()
            FolderBrowser.SelectedPath = TxtFileLocation.Text
        Else
            ' Without a data path there is no database to open, so the program ends after the
            ' message.
            MsgBox("The data path has not been established." & vbCrLf & vbCrLf & _
                             "Run 'tpCentral' and configure you software before attempting to export time data.", MsgBoxStyle.Information)
            End
        End If
    End Sub


    Function GetProgramTitle() As String
        Dim AppTitle As String = ""
        Dim appAssy As Reflection.Assembly
        appAssy = System.Reflection.Assembly.GetExecutingAssembly()
        Dim appInfo As System.Reflection.AssemblyName = appAssy.GetName()
        AppTitle = appInfo.Name.Substring(4) & " Export    "
        AppTitle = AppTitle & "Version: " & appInfo.Version.Major & "." & appInfo.Version.Minor & "." & appInfo.Version.Build
        GetProgramTitle = AppTitle
    End Function


    ''' <summary>
    ''' Lists the folder names under Root\company, taking the company from the text cboxCompany
    ''' shows, and selects the first one. A missing folder or one with no subfolders gives a single
    ''' placeholder entry instead. A non-empty FN then selects a company and period taken from that
    ''' path.
    ''' </summary>
    Sub UpdatePayPeriodList(ByVal FN As String)
        'Updates the PayPeriodList control with existing export file directories
        Dim cnt As Object
        Dim PPath As String
        Dim PPDirs(), CoName, NxtPP As String
        PPath = IO.Path.Combine(tpDataPath.Root, cboxCompany.Text)
        If IO.Directory.Exists(PPath) Then
            PPDirs = IO.Directory.GetDirectories(PPath)
            ' The names appear in the reverse of the order GetDirectories returns, and index 0 of
            ' that reversed list is preselected.
            Array.Reverse(PPDirs)
            If PPDirs.GetUpperBound(0) >= 0 Then
                cboxPayPeriods.Items.Clear()
                For cnt = 0 To PPDirs.GetUpperBound(0)
                    cboxPayPeriods.Items.Add(System.IO.Path.GetFileName(PPDirs(cnt)))
                Next
                cboxPayPeriods.SelectedIndex = 0
            Else
                cboxPayPeriods.Items.Clear()
                cboxPayPeriods.Items.Add("No Extracted Pay Period")
                cboxPayPeriods.SelectedIndex = 0
            End If
        Else
            cboxPayPeriods.Items.Clear()
            cboxPayPeriods.Items.Add("No Extracted Pay Period")
            cboxPayPeriods.SelectedIndex = 0
        End If
        ' FN is read from its end: for Root\CoA\PP7, PP7 is the pay period and its parent folder
        ' name CoA is the company.
        If FN <> "" Then
            NxtPP = System.IO.Path.GetFileName(FN)
            CoName = IO.Path.GetDirectoryName(FN)
            CoName = IO.Path.GetFileName(CoName)
            ' The company is set before the period. Changing the company can raise
            ' cboxCompany_SelectedIndexChanged, which rebuilds the period list and selects its
            ' first entry, so setting the period afterwards keeps it.
            cboxCompany.Text = CoName
            cboxPayPeriods.Text = NxtPP
            cboxCompany.SelectedText = CoName
            cboxPayPeriods.SelectedText = NxtPP
        End If

    End Sub

    Private Sub cboxCompany_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboxCompany.SelectedIndexChanged
        ' An empty FN rebuilds the period list for the newly chosen company and selects its first
        ' entry, with no preselection from a path.
        UpdatePayPeriodList("")
    End Sub

    Private Sub Panel1_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel1.Paint

    End Sub

    Private Sub btnUpdates_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdates.Click
        tpCheckForUpdates()
    End Sub
    ''' <summary>
    ''' If an updater process is already running, the first process with that name in the full
    ''' process list is brought to the front with AppActivate. Otherwise the updater is started from
    ''' the Payroll Export Updaters folder under the startup folder, with /checknow.
    ''' </summary>
    Function tpCheckForUpdates() As Boolean

        Dim Updater As New ProcessStartInfo
        Dim tpUpdaterPath As String
        Dim cnt As Object
        Dim PID As Integer
        Dim prcList() As Process
        tpUpdaterPath = Application.StartupPath
        Updater.FileName = tpUpdaterPath & "\Payroll Export Updaters\Exp_ADP_Timesaver_Updater.exe"
        Updater.Arguments = "/checknow"

        ' GetProcessesByName takes the name without the .exe extension, the same form ProcessName
        ' has in the loop below.
        If Process.GetProcessesByName("Exp_ADP_Timesaver_Updater").Length > 0 Then
            prcList = Process.GetProcesses
            For cnt = 0 To prcList.GetUpperBound(0)
                If prcList(cnt).ProcessName = "Exp_ADP_Timesaver_Updater" Then
                    PID = prcList(cnt).Id
                    Exit For
                End If
            Next
            AppActivate(PID)
        Else
            Try
                ' If the file is missing or the start is refused, the Catch shows the system
                ' message and then an install hint.
                Process.Start(Updater)
            Catch ex As Exception
                MsgBox(ex.Message)
                MsgBox("Failed to launch ADP Timesaver Updater." & vbCrLf & vbCrLf & _
                        "Check to make sure that ADP Timesaver Updater is installed on this computer.", MsgBoxStyle.Exclamation)
                Exit Try
            End Try
        End If

    End Function

End Class

Option Strict On
Option Explicit On

Imports System.Data.OleDb

Module tpADPTimeSaverMod

#Region "Module Data"

    ' Define a structure for the OUTPUT SITE file.
    Public Structure tpADPTimesaverRec
        ''' <summary>
        ''' All fields are text; dates, times and amounts must be converted to strings before
        ''' assignment.
        ''' </summary>
        Public RecType As String
        Public ProcessType As String
        Public BadgeNumber As String
        Public PayCodeDate As String
        Public PayCodeTime As String
        Public HomeSiteDeptPos As String
        Public TransferCode As String
        Public SiteCode As String
        Public DeptCode As String
        Public PosCode As String
        Public SupervisorPunch As String
        Public PayCode As String
        Public HourPayCodeAmount As String
        Public Qualifier As String
    End Structure

    ' Define a structure for the data folder that tpCentral records.
    Public Structure tpDataPathRec
        Public Root As String
        Public Database As String
    End Structure

    Public tpDataPath As tpDataPathRec

    ''' <summary>
    ''' Shared by all callers; no connection string is set here, so one must be assigned before
    ''' opening.
    ''' </summary>
    Private tpConnection As New OleDbConnection
    Private tpDataSet As New DataSet
    Private tpSql As String
    Private tpDataAdaptor As New OleDbDataAdapter

#End Region

#Region "Data Path"

    ''' <summary>
    ''' Reads the data folder that tpCentral records. Root is that folder and Database the main
    ''' database in it. False when no folder is recorded.
    ''' </summary>
    Public Function TPGetDataPath() As Boolean
        Dim DataPath As Object = Microsoft.Win32.Registry.GetValue("HKEY_CURRENT_USER\Software\tpCentral", "DataPath", "")
        TPGetDataPath = False
        If DataPath IsNot Nothing AndAlso CStr(DataPath) <> "" Then
            tpDataPath.Root = CStr(DataPath)
            tpDataPath.Database = IO.Path.Combine(tpDataPath.Root, "Database\TPData.mdb")
            TPGetDataPath = True
        End If
    End Function

    ''' <summary>
    ''' Returns the connection string with its Data Source replaced; every other part is kept as it
    ''' is. The Data Source may be quoted and hold spaces.
    ''' </summary>
    Public Function TPChangeDatabaseDataSource(ByVal ConnectionString As String, ByVal DataSource As String) As String
        TPChangeDatabaseDataSource = Text.RegularExpressions.Regex.Replace(ConnectionString, "Data Source\s*=\s*(""[^""]*""|[^;]*)", _
            Function(m As Text.RegularExpressions.Match) "Data Source=""" & DataSource & """", Text.RegularExpressions.RegexOptions.IgnoreCase)
    End Function

    ''' <summary>
    ''' The extraction leaves the pay-period folder it last wrote as the first line of
    ''' Root\ExportFile.tmp. Without that file the name is left as it is.
    ''' </summary>
    Public Sub tpGetExportFileTmp(ByRef FileName As String)
        Dim TmpFile As String = IO.Path.Combine(tpDataPath.Root, "ExportFile.tmp")
        If IO.File.Exists(TmpFile) Then
            Using Reader As IO.StreamReader = IO.File.OpenText(TmpFile)
                FileName = Reader.ReadLine()
            End Using
        End If
    End Sub

    ''' <summary>
    ''' Returns the text of a file with its lines joined by vbCrLf, whatever line ends it was
    ''' written with.
    ''' </summary>
    Public Function tpReadFile(ByVal FileName As String) As String
        tpReadFile = String.Join(vbCrLf, IO.File.ReadAllLines(FileName))
    End Function

#End Region

End Module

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

    ''' <summary>
    ''' Shared by all callers; no connection string is set here, so one must be assigned before
    ''' opening.
    ''' </summary>
    Private tpConnection As New OleDbConnection
    Private tpDataSet As New DataSet
    Private tpSql As String
    Private tpDataAdaptor As New OleDbDataAdapter

#End Region

End Module

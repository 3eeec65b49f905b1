''' <summary>
''' A data folder as tpCentral and the extraction leave it, recorded where tpCentral records it: the
''' main database with two companies, and one pay period of "Acme Corp" whose tpData.mdb holds an
''' active profile, an inactive one and one of the other company. The recorded value is put back
''' and the folder deleted on Dispose.
''' </summary>
Friend NotInheritable Class DataFolder
    Implements IDisposable

    Private Const Key As String = "HKEY_CURRENT_USER\Software\tpCentral"
    Private ReadOnly SavedDataPath As Object = Registry.GetValue(Key, "DataPath", Nothing)

    Public ReadOnly Root As String = Path.Combine(Path.GetTempPath(), "tpdata-" & Guid.NewGuid().ToString("N"))
    Public ReadOnly Company As String = Path.Combine(Root, "Acme Corp")
    Public ReadOnly Period As String = Path.Combine(Company, "2026-12-13")

    Public Sub New()
        Sql(Path.Combine(Root, "Database", "TPData.mdb"), "INSERT INTO tblCompany VALUES (1, 'Acme Corp'), (2, 'Other');")
        Sql(Path.Combine(Period, "tpData.mdb"),
            "INSERT INTO tblSystem VALUES ('2026-11-30 00:00:00', '2026-12-13 23:59:00');" &
            "INSERT INTO tblProfile VALUES (1, 1, 'Ann Able', '1001', 1), (2, 1, 'Ben Idle', '1002', 0), (3, 2, 'Cy Other', '2001', 1);" &
            "INSERT INTO tblTotals VALUES (1, 450, 90, 0, 480, 0, 30), (2, 600, 0, 0, 0, 0, 0), (3, 300, 0, 0, 0, 0, 0);")
        Directory.CreateDirectory(Path.Combine(Company, "2026-11-29"))
        File.WriteAllText(Path.Combine(Root, "ExportFile.tmp"), Period & vbCrLf)
        Registry.SetValue(Key, "DataPath", Root)
    End Sub

    ''' <summary>Runs SQL on a stand-in database, made first from stubs/tpData.sql when missing.</summary>
    Public Sub Sql(ByVal database As String, ByVal statements As String)
        If Not File.Exists(database) Then
            Directory.CreateDirectory(Path.GetDirectoryName(database))
            statements = File.ReadAllText("tpData.sql") & statements
        End If
        Using connection As New SqliteConnection("Data Source=" & database)
            connection.Open()
            Using command As New SqliteCommand(statements, connection)
                command.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    ''' <summary>Starts the window as the program does: shown, so that Load runs.</summary>
    Public Function Open() As Exp_ADPTimesaver
        Open = New Exp_ADPTimesaver()
        Open.Show()
        Application.DoEvents()
    End Function

    ''' <summary>
    ''' Runs an action of the window, closing each modal box that it opens, and returns the text of
    ''' each message box in turn.
    ''' </summary>
    Public Shared Function Answer(ByVal action As Action) As List(Of String)
        Dim texts As New List(Of String)
        Using closer As New Timer() With {.Interval = 50}
            AddHandler closer.Tick,
                Sub()
                    For Each box As Form In Application.OpenForms.Cast(Of Form).Where(Function(f) f.Modal).ToList()
                        Dim text = box.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                        If text IsNot Nothing Then texts.Add(CStr(text.GetValue(box)))
                        box.Close()
                    Next
                End Sub
            closer.Start()
            action()
        End Using
        Return texts
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        If SavedDataPath Is Nothing Then
            Registry.CurrentUser.OpenSubKey("Software\tpCentral", True).DeleteValue("DataPath", False)
        Else
            Registry.SetValue(Key, "DataPath", SavedDataPath)
        End If
        Directory.Delete(Root, True)
    End Sub
End Class

Imports Microsoft.Win32.Registry
Imports System.IO
Imports System.Data.Odbc
Imports System.Data.OleDb
Imports Paylocity.tpCommonMod
Imports Paylocity.tpASCIIFileMod
Imports System.IO.Path

Public Class Exp_Heartland
    Private tpConnection As OleDbConnection = New OleDbConnection
    Private tpDataSet As DataSet = New DataSet
    Private tpDataAdaptor As OleDbDataAdapter = New OleDbDataAdapter
    Private tpSql As String
    Private tpPayPeriodFileName As String
    Private DefinitionFileName As String
    Private tpDefinitionFileName As String

    Private tpBeginPP As Date
    Private tpEndPP As Date


    Private Sub BtnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnClose.Click
        ' The definitions are saved before End, because End stops the program at once without
        ' further form events.
        SetDefinitions()
        End
    End Sub

    Private Sub BtnBrowse_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnBrowse.Click
        ' If the dialog is cancelled, SelectedPath keeps the value set here, so the location is
        ' unchanged.
        FolderBrowser.SelectedPath = TxtFileLocation.Text
        FolderBrowser.ShowDialog()
        TxtFileLocation.Text = FolderBrowser.SelectedPath
    End Sub

    ' This button will open the specified file to write to
    Private Sub BtnExport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnExport.Click
        ' Call the routine that gathers the information from the selected pay period flat file (database)
        tpPayPeriodFileName = Combine(tpDataPath.Root, cboxCompany.Text)
        tpPayPeriodFileName = Combine(tpPayPeriodFileName, cboxPayPeriods.Text)
        If tpGetPeriodDates(tpPayPeriodFileName, tpBeginPP, tpEndPP) Then
            NavigateRecords()
        End If
    End Sub

    Public Function tpGetPeriodDates(ByVal PPPath As String, ByRef TBegin As Date, ByRef TEnd As Date) As Boolean
        tpGetPeriodDates = False
        Try
            ' The saved connection string is pointed at this period folder's tpData.mdb and
            ' persisted. NavigateRecords reads the same setting for its adapters, so this call
            ' must succeed first. The form's Load handler points the setting back at the main
            ' database on each start.
            My.Settings.Item("TPDataConnectionString") = TPChangeDatabaseDataSource(My.Settings.Item("TPDataConnectionString"), PPPath & "\tpData.mdb")
            My.Settings.Save()
            ' set the path in the connection where to extract the pay period data
            taExtSystem.Connection.ConnectionString = My.Settings.Item("TPDataConnectionString")
            taExtSystem.Fill(DsExtractData.tblSystem)
            With DsExtractData.tblSystem
                TBegin = .Rows(0)("StartDatePeriod")
                TEnd = .Rows(0)("EndDatePeriod")
                tpGetPeriodDates = True
            End With
        Catch ex As Exception
            MsgBox("The pay period data could not be read from " & PPPath & "." & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Exclamation, "Heartland Export")
        End Try
    End Function
    Private Sub NavigateRecords()

        Dim tpRec As tpTransRec
        Dim Comma As String
        Dim Quote As String
        Dim ExportFile As Object
        Dim RecCount As Object
        Dim idx As Object
        Dim EmpName As Object
        Dim writer As StreamWriter = Nothing
        Dim tbl As DataTable
        Dim idxCo As Double
        Dim idxProfile As Double
        Dim ProfName As String

        ' set the path in the connection where to extract the pay period data
        taExtProfile.Connection.ConnectionString = My.Settings.Item("TPDataConnectionString")
        With DsExtractData.tblProfile
            ' The ValueMember is idxCompany, so this is the selected company's index.
            idxCo = cboxCompany.SelectedValue
            taExtProfile.FillByPtrCompany(DsExtractData.tblProfile, idxCo)
            ' set the path in the connection where to extract the pay period data
            taTotals.Connection.ConnectionString = My.Settings.Item("TPDataConnectionString")
            ' set the path in the connection where to extract the pay period data
            taTrans.Connection.ConnectionString = My.Settings.Item("TPDataConnectionString")
            Comma = ","
            Quote = Chr(34)
            'create the export directory if it does not exist
            If Not Directory.Exists(TxtFileLocation.Text) Then
                ' The export folder is created before the file is opened, so a location that does
                ' not yet exist still works.
                Directory.CreateDirectory(TxtFileLocation.Text)
            End If

            If txtFileName.Text.Trim <> "" Then
                ExportFile = txtFileName.Text.Trim
                ' A name whose fourth-from-last character is "." is used as typed. Any other name
                ' gets ".csv" appended. For example, "0000" becomes "0000.csv", "Export.txt" stays
                ' as is, and "a.xlsx" becomes "a.xlsx.csv".
                If CStr(ExportFile).Length >= 4 AndAlso CStr(ExportFile.Substring(ExportFile.Length - 4, 4)).Substring(0, 1) = "." Then
                    ExportFile = TxtFileLocation.Text & "\" & ExportFile
                Else
                    ExportFile = TxtFileLocation.Text & "\" & ExportFile & ".csv"
                End If
                ' CreateText replaces any existing file of the same name.
                Try
                    writer = File.CreateText(ExportFile)
                    RecCount = .Rows.Count
                    idx = 0
                    ' An empty profile table writes an empty file and still reports success.
                    Do Until idx = RecCount
                        'loop through each employee record and write out entries
                        idxProfile = .Rows(idx)("idxProfile")
                        ProfName = .Rows(idx)("NameDisplay")
                        If .Rows(idx)("Active") Then
                            If Not IsDBNull(.Rows(idx)("AltID")) Then
                                tpRec.Id = .Rows(idx)("AltID")
                            Else
                                tpRec.Id = ""
                            End If
                            tpRec.Det = "E"
                            ' One active employee with no AltID ends the whole export. Lines already
                            ' written stay in the file and no success message is shown. Inactive
                            ' employees are skipped before this check, so they never stop the export.
                            If tpRec.Id.Trim <> "" Then
                                ' ClearBeforeFill is set on this adapter, so tblTotals holds only this
                                ' profile's totals. Only its first row is read.
                                taTotals.FillByPtrProfile(DsExtractData.tblTotals, idxProfile)
                                tbl = DsExtractData.tblTotals
                                If tbl.Rows.Count > 0 Then
                                    With tbl.Rows(0)
                                        ' Only hourly profiles produce lines. Other profiles are
                                        ' passed over without a message.
                                        If DsExtractData.tblProfile.Rows(idx)("Hourly") Then
                                            'convert from hourly minutes to hours decimal
                                            tpRec.hours = Format(.Item("VacTotal") / 60, "0.00")
                                            tpRec.detCode = TxtVac.Text
                                            If tpRec.hours > 0 Then
                                                ' Each line has eleven fields: company ID, AltID, an
                                                ' empty field, earning code, "H", hours, "+", three
                                                ' empty fields, and the quoted display name. Quoting
                                                ' keeps a comma inside the name from splitting the
                                                ' field.
                                                writer.WriteLine(txtCompanyID.Text + Comma + tpRec.Id + Comma + Comma + tpRec.detCode + Comma + "H" + Comma + tpRec.hours + Comma + "+,,,," + Quote + ProfName + Quote)
                                            End If
                                            tpRec.hours = Format(.Item("HolTotal") / 60, "0.00")
                                            tpRec.detCode = TxtHoliday.Text
                                            If tpRec.hours > 0 Then
                                                writer.WriteLine(txtCompanyID.Text + Comma + tpRec.Id + Comma + Comma + tpRec.detCode + Comma + "H" + Comma + tpRec.hours + Comma + "+,,,," + Quote + ProfName + Quote)
                                            End If
                                            tpRec.hours = Format(.Item("SickTotal") / 60, "0.00")
                                            tpRec.detCode = TxtSick.Text
                                            If tpRec.hours > 0 Then
                                                writer.WriteLine(txtCompanyID.Text + Comma + tpRec.Id + Comma + Comma + tpRec.detCode + Comma + "H" + Comma + tpRec.hours + Comma + "+,,,," + Quote + ProfName + Quote)
                                            End If
                                            tpRec.hours = Format(.Item("OT1") / 60, "0.00")
                                            tpRec.detCode = TxtOT1.Text
                                            If tpRec.hours > 0 Then
                                                writer.WriteLine(txtCompanyID.Text + Comma + tpRec.Id + Comma + Comma + tpRec.detCode + Comma + "H" + Comma + tpRec.hours + Comma + "+,,,," + Quote + ProfName + Quote)
                                            End If
                                            tpRec.hours = Format(.Item("OT2") / 60, "0.00")
                                            tpRec.detCode = TxtOT2.Text
                                            If tpRec.hours > 0 Then
                                                writer.WriteLine(txtCompanyID.Text + Comma + tpRec.Id + Comma + Comma + tpRec.detCode + Comma + "H" + Comma + tpRec.hours + Comma + "+,,,," + Quote + ProfName + Quote)
                                            End If
                                            tpRec.hours = Format(.Item("OT3") / 60, "0.00")
                                            tpRec.detCode = txtOT3.Text
                                            If tpRec.hours > 0 Then
                                                writer.WriteLine(txtCompanyID.Text + Comma + tpRec.Id + Comma + Comma + tpRec.detCode + Comma + "H" + Comma + tpRec.hours + Comma + "+,,,," + Quote + ProfName + Quote)
                                            End If
                                            tpRec.hours = Format(.Item("PTOTotal") / 60, "0.00")
                                            tpRec.detCode = txtPTO.Text
                                            If tpRec.hours > 0 Then
                                                writer.WriteLine(txtCompanyID.Text + Comma + tpRec.Id + Comma + Comma + tpRec.detCode + Comma + "H" + Comma + tpRec.hours + Comma + "+,,,," + Quote + ProfName + Quote)
                                            End If
                                            tpRec.hours = Format(.Item("JuryTotal") / 60, "0.00")
                                            tpRec.detCode = txtJury.Text
                                            If tpRec.hours > 0 Then
                                                writer.WriteLine(txtCompanyID.Text + Comma + tpRec.Id + Comma + Comma + tpRec.detCode + Comma + "H" + Comma + tpRec.hours + Comma + "+,,,," + Quote + ProfName + Quote)
                                            End If
                                            tpRec.hours = Format(.Item("BereavementTotal") / 60, "0.00")
                                            tpRec.detCode = txtBereavement.Text
                                            If tpRec.hours > 0 Then
                                                writer.WriteLine(txtCompanyID.Text + Comma + tpRec.Id + Comma + Comma + tpRec.detCode + Comma + "H" + Comma + tpRec.hours + Comma + "+,,,," + Quote + ProfName + Quote)
                                            End If
                                            tpRec.hours = Format(.Item("ClockedTotal") / 60, "0.00")
                                            ' Clocked time is written as the regular code and comes
                                            ' last. The per-employee order is vacation, holiday, sick,
                                            ' OT1, OT2, OT3, PTO, jury, bereavement, regular.
                                            tpRec.detCode = TxtRegular.Text
                                            If tpRec.hours > 0 Then
                                                writer.WriteLine(txtCompanyID.Text + Comma + tpRec.Id + Comma + Comma + tpRec.detCode + Comma + "H" + Comma + tpRec.hours + Comma + "+,,,," + Quote + ProfName + Quote)
                                            End If
                                        End If
                                    End With
                                End If
                            Else
                                EmpName = .Rows(idx)("NameLong")
                                MsgBox("Employee '" + EmpName + "' does not have a valid Alternative ID number" + vbLf + vbTab + "check the employee profile in ZalvaRex Central", MsgBoxStyle.OkOnly, "Heartland Export")
                                MsgBox("Export was not successful!", MsgBoxStyle.Critical)
                                writer.Close()
                                Return
                            End If
                        End If
                        idx = idx + 1
                    Loop
                Catch ex As Exception
                    ' A file that cannot be written, a failed totals read or an empty total ends the
                    ' export. Lines already written stay in the file, as for a missing AltID.
                    If writer IsNot Nothing Then writer.Close()
                    MsgBox("Export was not successful!" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
                    Return
                End Try
                writer.Close()
                MsgBox("The export was created successfully!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Successful Export")
            Else
                MsgBox("You must enter a name for the file to continue.", MsgBoxStyle.Information, "Export Error")
            End If
        End With
    End Sub


    Sub GetDefinitions()
        'This should occur at startup and shutdown only
        'Retrieve the definitions from the definition file

        Dim s As String()
        ' The parent folder of the definition file is created if missing, so a later
        ' SetDefinitions can write there.
        Dim tmpDir As String = System.IO.Directory.GetParent(tpDefinitionFileName).FullName

        'If directory and leading paths do not exist - create them
        If Not System.IO.Directory.Exists(tmpDir) Then

            System.IO.Directory.CreateDirectory(tmpDir)

        End If

        If System.IO.File.Exists(tpDefinitionFileName) Then
            Try
                ' Parse the input
                s = tpASCIIFileMod.tpReadFile(tpDefinitionFileName).Split(Chr(13))
                ' This index order must match the write order in SetDefinitions. A file with fewer
                ' than 15 lines throws inside the Try. Fields assigned before that point keep
                ' their loaded values, and the rest keep their current text.
                TxtFileLocation.Text = s(2).Trim
                txtFileName.Text = s(3).Trim
                TxtRegular.Text = s(4).Trim
                TxtOT1.Text = s(5).Trim
                TxtOT2.Text = s(6).Trim
                txtOT3.Text = s(7).Trim
                TxtVac.Text = s(8).Trim
                TxtHoliday.Text = s(9).Trim
                TxtSick.Text = s(10).Trim
                txtPTO.Text = s(11).Trim
                txtJury.Text = s(12).Trim
                txtBereavement.Text = s(13).Trim
                txtCompanyID.Text = s(14).Trim
            Catch
            End Try
        End If
    End Sub

    Sub SetDefinitions()
        'Save the definitions to the definition file
        Try
            Dim tpFile = File.CreateText(tpDefinitionFileName)
            ' GetDefinitions splits the lines on Chr(13), which WriteLine leaves out under Mono.
            tpFile.NewLine = vbCrLf
            tpFile.WriteLine("V4.00")
            tpFile.WriteLine("*******************************")
            tpFile.WriteLine(TxtFileLocation.Text)
            tpFile.WriteLine(txtFileName.Text)
            tpFile.WriteLine(TxtRegular.Text)
            tpFile.WriteLine(TxtOT1.Text)
            tpFile.WriteLine(TxtOT2.Text)
            tpFile.WriteLine(txtOT3.Text)
            tpFile.WriteLine(TxtVac.Text)
            tpFile.WriteLine(TxtHoliday.Text)
            tpFile.WriteLine(TxtSick.Text)
            tpFile.WriteLine(txtPTO.Text)
            tpFile.WriteLine(txtJury.Text)
            tpFile.WriteLine(txtBereavement.Text)
            tpFile.WriteLine(txtCompanyID.Text)
            tpFile.Close()
        Catch
        End Try
    End Sub


    Function ToBoolean(ByVal S As String) As Boolean
        ' Only the exact, case-sensitive text "True" gives True.
        If S = "True" Then
            ToBoolean = True
        Else
            ToBoolean = False
        End If
    End Function

    Public Function tpCreateFileName(ByVal FN As String, ByVal Loc As String) As String
        'This Function gets the period's ending date and then 
        'returns the path and period end date associated with the selected payroll.


        tpGetPeriodDates(FN, tpBeginPP, tpEndPP)
        ' Loc is joined to the date with no separator, so it must end with a path separator if a
        ' folder is meant. The date is written as six digits, month, day and year.
        tpCreateFileName = Loc + Format(tpEndPP, "MMddyy") + ".csv"

    End Function

    Function GetProgramTitle() As String
        'Determine the program title and version number

        Dim S As String = ""


        ' Format the assembly name
        Dim an As System.Reflection.AssemblyName = System.Reflection.Assembly.GetExecutingAssembly.GetName
        ' Get the program name from the assembly name
        S = an.Name.Substring(4) + " Export    "

        ' Add the version number
        S &= "Version: " + CStr(an.Version.Major) + "." + CStr(an.Version.Minor) + "." + CStr(an.Version.Build)

        GetProgramTitle = S

    End Function

    Public Sub UpdatePayPeriodList(ByVal FN As String)
        ' Populate the pay period combobox with all existing pay periods.
        Dim i
        Dim PayPeriodArray() As String
        Dim PeriodName As String
        Dim StartPath As String


        StartPath = Combine(tpDataPath.Root, cboxCompany.Text)

        If IO.Directory.Exists(StartPath) Then

            PayPeriodArray = Directory.GetDirectories(StartPath)
            ' Index 0, which is selected below, is the last directory GetDirectories returned.
            Array.Reverse(PayPeriodArray)

            ' If there are period paths then populate combobox. If no path names then display empty list.
            If PayPeriodArray.GetUpperBound(0) >= 0 Then
                cboxPayPeriods.Items.Clear()
                For i = 0 To PayPeriodArray.GetUpperBound(0)
                    ' Only grab the last (end date) portion of the path.
                    Me.cboxPayPeriods.Items.Add(GetFileName(PayPeriodArray(i)))
                Next
                cboxPayPeriods.SelectedIndex = 0
            Else
                cboxPayPeriods.Items.Clear()
                ' This placeholder becomes part of the pay-period path. Unless a folder of that
                ' name exists, the export finds no tpData.mdb and says so.
                cboxPayPeriods.Items.Add("No Extracted Pay Period")
                cboxPayPeriods.SelectedIndex = 0
            End If
        Else
            cboxPayPeriods.Items.Clear()
            cboxPayPeriods.Items.Add("No Extracted Pay Period")
            cboxPayPeriods.SelectedIndex = 0
        End If
        'Set the Text in the cboxPayPeriods and cboxCompany - First get the file name
        If FN <> "" Then
            Dim S As String

            PeriodName = GetFileName(FN)

            S = GetDirectoryName(FN)
            S = GetFileName(S)
            ' Setting the company text changes its selection. That runs
            ' cboxCompany_SelectedIndexChanged, which rebuilds the period list. The period must
            ' therefore be set after the company or it would be cleared. FN is taken to end in
            ' ...\Company\Period.
            cboxCompany.Text = S
            cboxPayPeriods.Text = PeriodName
            cboxCompany.SelectedText = S
            cboxPayPeriods.SelectedText = PeriodName
        End If
    End Sub

    Private Sub cboxCompany_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboxCompany.SelectedIndexChanged
        ' The selected company index was changed so update the period list for the selected company
        UpdatePayPeriodList("")
        ' Changing the company rebuilds the period list first, so the path uses the new list's
        ' selected period.
        tpPayPeriodFileName = Combine(tpDataPath.Root, cboxCompany.Text)
        tpPayPeriodFileName = Combine(tpPayPeriodFileName, cboxPayPeriods.Text)
    End Sub

    Private Sub btnUpdates_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdates.Click
        tpCheckForUpdates()
    End Sub
    Public Function tpCheckForUpdates() As Boolean
        ' Run the updater
        Dim startinfo As New System.Diagnostics.ProcessStartInfo()
        ' Format the updater startup info and then start the updater
        ' The updater is expected in a folder under the program's startup path.
        startinfo.FileName = Application.StartupPath() + "\Payroll Export Updaters\Exp_Heartland_Updater.exe"
        startinfo.Arguments = "/checknow"

        Dim PID As Integer
        Dim i
        Dim p() As Process


        ' Check to see if the Updater is already running.  If so then gets its process ID
        ' and turn it on top.
        If Process.GetProcessesByName("Exp_Heartland_Updater").Length > 0 Then
            p = Process.GetProcesses
            For i = 0 To p.GetUpperBound(0)
                If p(i).ProcessName = "Exp_Heartland_Updater" Then
                    PID = p(i).Id
                    Exit For
                End If
            Next

            ' Turn the updater window on top
            AppActivate(PID)
        Else
            ' Updater is not already running so start it.
            Try
                Process.Start(startinfo)
            Catch ex As Exception
                MsgBox(ex.Message)
                MsgBox("Failed to launch Heartland Updater." & vbCrLf & vbCrLf & "Check to make sure that Heartland Updater is installed on this computer.", MsgBoxStyle.Exclamation)
            End Try
        End If
    End Function


    Private Sub cboxPayPeriods_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboxPayPeriods.SelectedIndexChanged
        tpPayPeriodFileName = Combine(tpDataPath.Root, cboxCompany.Text)
        tpPayPeriodFileName = Combine(tpPayPeriodFileName, cboxPayPeriods.Text)
    End Sub

    Private Sub btnUserGuide_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUserGuide.Click
        System.Diagnostics.Process.Start(Application.StartupPath() & "\HeartlandExport.pdf")
    End Sub


    Private Sub Exp_Paylocity_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        Me.Text = GetProgramTitle()
        ' With no data path the program shows a message and ends. No export is possible.
        If TPGetDataPath() Then
            'populate the export location with the current default value
            TxtFileLocation.Text = Combine(tpDataPath.Root, "Export")
            txtFileName.Text = "0000"
            ' tpGetPeriodDates persists a period database path, so the setting is reset to the
            ' main database before the company list is loaded.
            My.Settings.Item("TPDataConnectionString") = TPChangeDatabaseDataSource(My.Settings.Item("TPDataConnectionString"), tpDataPath.Database)
            My.Settings.Save()
            'Fill the Company data adapter with data
            taCompany.Connection.ConnectionString = My.Settings.Item("TPDataConnectionString")
            ' set the path in the connection where to extract the pay period data
            taTotals.Connection.ConnectionString = My.Settings.Item("TPDataConnectionString")
            ' set the path in the connection where to extract the pay period data
            taExtProfile.Connection.ConnectionString = My.Settings.Item("TPDataConnectionString")
            ' set the path in the connection where to extract the pay period data
            taExtSystem.Connection.ConnectionString = My.Settings.Item("TPDataConnectionString")
            taCompany.Fill(DsTPData.tblCompany)
            ' Mono's bound ComboBox drops the first company's selection when the table fills after
            ' binding, while bsCompany stays on it; select it again, as Windows keeps it.
            cboxCompany.SelectedIndex = bsCompany.Position
            tpPayPeriodFileName = ""
            tpGetExportFileTmp(tpPayPeriodFileName)
            UpdatePayPeriodList(tpPayPeriodFileName)
            tpPayPeriodFileName = Combine(tpDataPath.Root, cboxCompany.Text)
            tpPayPeriodFileName = Combine(tpPayPeriodFileName, cboxPayPeriods.Text)
            ' The definition path must be set before GetDefinitions, which reads it. Saved values
            ' then replace the defaults set above. The folder browser is seeded afterwards so it
            ' starts at the loaded location.
            tpDefinitionFileName = Combine(tpDataPath.Root, "ExportDef\TP_Heartland.def")
            GetDefinitions()
            FolderBrowser.SelectedPath = TxtFileLocation.Text
        Else
            MsgBox("The data path has not been established." & vbCrLf & vbCrLf & "Run 'tpCentral' and configure you software before attempting to export time data.", MsgBoxStyle.Information)
            End
        End If

    End Sub

End Class

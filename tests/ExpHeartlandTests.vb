Imports System.IO
Imports System.Reflection
Imports Microsoft.Win32

' Runs the export window as the program joins it, on a data folder that each test makes with the
' tpCentral stand-in. Message boxes that the form opens are closed by a timer, which records them.
Public Class ExpHeartlandTests
    Implements IDisposable

    ''' <summary>
    ''' TPGetDataPath reads this value and MakeData writes it; Dispose puts back the earlier value,
    ''' but only if one existed.
    ''' </summary>
    Private Const DataPathKey As String = "HKEY_CURRENT_USER\Software\ZalvaRex\TA"
    ''' <summary>
    ''' The folder "." is the main database with three companies; the other folder is company 1's
    ''' period. Profiles 2 (inactive), 3 (not hourly) and 4 (company 2) are there to be left out of
    ''' the export.
    ''' </summary>
    Private Const Data As String = "-- database: .
CREATE TABLE tblCompany (idxCompany INTEGER, NameCompany TEXT);
INSERT INTO tblCompany VALUES (1, 'Acme'), (2, 'Birch'), (3, 'Cedar');
-- database: Acme/11-28-2026
CREATE TABLE tblSystem (StartDatePeriod DATETIME, EndDatePeriod DATETIME);
INSERT INTO tblSystem VALUES ('2026-11-15 00:00:00', '2026-11-28 00:00:00');
CREATE TABLE tblProfile (idxProfile INTEGER, PtrCompany INTEGER, NameDisplay TEXT, NameLong TEXT, Active YESNO, AltID TEXT, Hourly YESNO);
INSERT INTO tblProfile VALUES (1, 1, 'Lee, Ann', 'Ann Lee', 1, 'A1', 1), (2, 1, 'Old', 'Old Hand', 0, NULL, 1),
  (3, 1, 'Sal', 'Sal Ary', 1, 'S3', 0), (4, 2, 'Other', 'Other Co', 1, 'B4', 1), (5, 1, 'Bo', 'Bo Day', 1, 'B5', 1);
CREATE TABLE tblTotals (PtrProfile INTEGER, VacTotal REAL, HolTotal REAL, SickTotal REAL, OT1 REAL, OT2 REAL, OT3 REAL, PTOTotal REAL, JuryTotal REAL, BereavementTotal REAL, ClockedTotal REAL);
INSERT INTO tblTotals VALUES (1, 60, 90, 120, 150, 180, 210, 240, 270, 300, 330), (2, 0, 0, 0, 0, 0, 0, 0, 0, 0, 600),
  (3, 0, 0, 0, 0, 0, 0, 0, 0, 0, 600), (4, 0, 0, 0, 0, 0, 0, 0, 0, 0, 600), (5, 0, 0, 0, 0, 0, 0, 0, 0, 0, 45);
"

    Private ReadOnly Root As String = Path.Combine(Path.GetTempPath(), "heartland-" & Guid.NewGuid.ToString("N"))
    ''' <summary>
    ''' Field initializers run before the constructor, so this is read before MakeData overwrites
    ''' the value.
    ''' </summary>
    Private ReadOnly SavedDataPath As Object = Registry.GetValue(DataPathKey, "DataPath", Nothing)
    Private ReadOnly Shown As New List(Of Exp_Heartland)

    Public Sub New()
        ' Writes both databases under Root and points the registry's data path at Root, so every
        ' form started afterwards reads this data.
        tpCentral.MakeData(Root, Data)
        ' A period folder without a database, and a second company's period.
        Directory.CreateDirectory(Path.Combine(Root, "Acme", "11-14-2026"))
        Directory.CreateDirectory(Path.Combine(Root, "Birch", "12-05-2026"))
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each Form As Exp_Heartland In Shown
            Form.Close()
        Next
        If SavedDataPath IsNot Nothing Then Registry.SetValue(DataPathKey, "DataPath", SavedDataPath)
        Directory.Delete(Root, True)
    End Sub

    ''' <summary>
    ''' The tests read the form's lists right after this returns; the form is recorded so that
    ''' Dispose closes it.
    ''' </summary>
    Private Function Start() As Exp_Heartland
        Dim Form As New Exp_Heartland
        Shown.Add(Form)
        Form.Show()
        Return Form
    End Function

    ' Runs Action while a timer closes each message box that it opens, and returns their texts.
    Private Shared Function Answering(ByVal Action As Action) As List(Of String)
        Dim Texts As New List(Of String)
        ' The timer ticks on the UI thread, and a message box's modal loop keeps processing
        ' messages, so the box is closed while Action is still waiting on it.
        Using Closer As New Timer With {.Interval = 100}
            AddHandler Closer.Tick,
                Sub()
                    ' ToList copies the matches first, because closing a box changes OpenForms
                    ' during the loop.
                    For Each Box As Form In Application.OpenForms.Cast(Of Form).Where(Function(F) F.GetType.Name = "MessageBoxForm").ToList
                        Texts.Add(Box.GetType.GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(Box))
                        Box.Close()
                    Next
                End Sub
            Closer.Start()
            Action()
        End Using
        Return Texts
    End Function

    Private Function Export(ByVal Form As Exp_Heartland) As List(Of String)
        ' Out does not exist beforehand, so a test can tell whether an export created it.
        Form.TxtFileLocation.Text = Path.Combine(Root, "Out")
        Return Answering(Sub() Form.BtnExport.PerformClick())
    End Function

    <Fact>
    Public Sub StartShowsTheFirstCompanyItsPeriodsAndTheDefaults()
        Dim Form As Exp_Heartland = Start()
        Assert.Equal("Heartland Export    Version: 1.0.0", Form.Text)
        ' The period list holds both of company 1's period folders, including the one without a
        ' database.
        Assert.Equal(3, Form.cboxCompany.Items.Count)
        Assert.Equal("Acme", Form.cboxCompany.Text)
        Assert.Equal({"11-14-2026", "11-28-2026"}, Form.cboxPayPeriods.Items.Cast(Of String).OrderBy(Function(P) P))
        Assert.Equal(0, Form.cboxPayPeriods.SelectedIndex)
        Assert.Equal(Path.Combine(Root, "Export"), Form.TxtFileLocation.Text)
        Assert.Equal("0000", Form.txtFileName.Text)
    End Sub

    <Fact>
    Public Sub NoDataPathWhenItsFolderIsMissing()
        Registry.SetValue(DataPathKey, "DataPath", Path.Combine(Root, "missing"))
        ' The value is set, but the folder it names does not exist, and that alone makes
        ' TPGetDataPath return False.
        Assert.False(TPGetDataPath())
    End Sub

    <Fact>
    Public Sub ChoosingACompanyListsItsPeriods()
        Dim Form As Exp_Heartland = Start()
        ' Company 3 has no folder, so only the placeholder is listed; company 2's single period is
        ' then both listed and selected.
        Form.cboxCompany.SelectedIndex = 2
        Assert.Equal({"No Extracted Pay Period"}, Form.cboxPayPeriods.Items.Cast(Of String))
        Form.cboxCompany.SelectedIndex = 1
        Assert.Equal({"12-05-2026"}, Form.cboxPayPeriods.Items.Cast(Of String))
        Assert.Equal("12-05-2026", Form.cboxPayPeriods.Text)
    End Sub

    <Fact>
    Public Sub StartChoosesThePeriodExtractedLast()
        ' The path has backslashes and a trailing line break; tpGetExportFileTmp trims the break,
        ' and the form selects the company and period the path names.
        File.WriteAllText(Path.Combine(Root, "ExportFile.tmp"), Root & "\Acme\11-14-2026" & vbCrLf)
        Dim Form As Exp_Heartland = Start()
        Assert.Equal("Acme", Form.cboxCompany.Text)
        Assert.Equal("11-14-2026", Form.cboxPayPeriods.Text)
        File.WriteAllText(Path.Combine(Root, "ExportFile.tmp"), Root & "\Birch\12-05-2026")
        Assert.Equal("Birch", Start().cboxCompany.Text)
    End Sub

    <Fact>
    Public Sub ExportWritesTheActiveHourlyEmployeesTotals()
        Dim Form As Exp_Heartland = Start()
        Form.cboxPayPeriods.SelectedItem = "11-28-2026"
        ' These set the codes 12, 13, 20, 30 and 40 in the expected lines; codes 03, 05, 04, 02
        ' and 01 come from the form's own defaults.
        Form.TxtOT2.Text = "12"
        Form.txtOT3.Text = "13"
        Form.txtPTO.Text = "20"
        Form.txtJury.Text = "30"
        Form.txtBereavement.Text = "40"
        Assert.Equal({"The export was created successfully!"}, Export(Form))
        Dim Ann As String = ",+,,,,""Lee, Ann"""
        ' Each non-zero total gives one line, in tblTotals' column order with the clocked total
        ' last. The hours are minutes divided by 60, with two decimals, so 45 gives 0.75. A
        ' display name that contains a comma is quoted.
        Assert.Equal({"HRTL,A1,,03,H,1.00" & Ann, "HRTL,A1,,05,H,1.50" & Ann, "HRTL,A1,,04,H,2.00" & Ann,
                      "HRTL,A1,,02,H,2.50" & Ann, "HRTL,A1,,12,H,3.00" & Ann, "HRTL,A1,,13,H,3.50" & Ann,
                      "HRTL,A1,,20,H,4.00" & Ann, "HRTL,A1,,30,H,4.50" & Ann, "HRTL,A1,,40,H,5.00" & Ann,
                      "HRTL,A1,,01,H,5.50" & Ann, "HRTL,B5,,01,H,0.75,+,,,,""Bo"""},
                     File.ReadAllLines(Path.Combine(Root, "Out", "0000.csv")))
    End Sub

    <Fact>
    Public Sub ExportFileNameRules()
        Dim Form As Exp_Heartland = Start()
        Form.cboxPayPeriods.SelectedItem = "11-28-2026"
        Form.txtFileName.Text = " "
        ' A name of only a space counts as empty: no file is written, though Out must exist by
        ' then, or GetFiles would throw.
        Assert.Equal({"You must enter a name for the file to continue."}, Export(Form))
        Assert.Empty(Directory.GetFiles(Path.Combine(Root, "Out")))
        Form.txtFileName.Text = "Export.txt"
        Export(Form)
        Assert.Equal({"Export.txt"}, Directory.GetFiles(Path.Combine(Root, "Out")).Select(Function(F) Path.GetFileName(F)))
    End Sub

    <Fact>
    Public Sub AnActiveEmployeeWithoutAltIDStopsTheExport()
        ' The tables already exist, so this only appends rows: profile 6 is active and hourly but
        ' has no AltID, and profile 7 has a total but comes after it.
        tpCentral.MakeData(Root, "-- database: Acme/11-28-2026" & vbLf &
                                 "INSERT INTO tblProfile VALUES (6, 1, 'NoId', 'No Id', 1, NULL, 1), (7, 1, 'Late', 'Late One', 1, 'L7', 1);" & vbLf &
                                 "INSERT INTO tblTotals VALUES (7, 0, 0, 0, 0, 0, 0, 0, 0, 0, 60);")
        Dim Form As Exp_Heartland = Start()
        Form.cboxPayPeriods.SelectedItem = "11-28-2026"
        Assert.Equal({"Employee 'No Id' does not have a valid Alternative ID number" & vbLf & vbTab & "check the employee profile in ZalvaRex Central",
                      "Export was not successful!"}, Export(Form))
        Dim Lines As String() = File.ReadAllLines(Path.Combine(Root, "Out", "0000.csv"))
        ' The lines written before the failing profile stay: ten for profile 1 and one for profile
        ' 5, and none for profile 7.
        Assert.Equal(11, Lines.Length)
        Assert.StartsWith("HRTL,B5,", Lines.Last)
    End Sub

    <Fact>
    Public Sub APeriodWithoutDatabaseExportsNothing()
        Dim Form As Exp_Heartland = Start()
        Form.cboxPayPeriods.SelectedItem = "11-14-2026"
        ' The period has no tpData.mdb, so the read fails instead of creating an empty database,
        ' and the export stops before it makes the output folder.
        Assert.StartsWith("The pay period data could not be read from " & Path.Combine(Root, "Acme", "11-14-2026") & "." & vbCrLf, Assert.Single(Export(Form)))
        Assert.False(Directory.Exists(Path.Combine(Root, "Out")))
        Assert.False(File.Exists(Path.Combine(Root, "Acme", "11-14-2026", "tpData.mdb")))
    End Sub

    <Fact>
    Public Sub CreateFileNameGivesThePeriodsEndDate()
        Assert.Equal("/out/112826.csv", Start().tpCreateFileName(Path.Combine(Root, "Acme", "11-28-2026"), "/out/"))
    End Sub

    <Fact>
    Public Sub DefinitionsSavedAtCloseLoadAtTheNextStart()
        Dim Form As Exp_Heartland = Start()
        Form.TxtFileLocation.Text = "/exports"
        Form.txtFileName.Text = "pay"
        Form.TxtRegular.Text = "R1"
        Form.txtBereavement.Text = "B9"
        Form.txtCompanyID.Text = "ACME"
        Form.SetDefinitions()
        Dim Again As Exp_Heartland = Start()
        Assert.Equal({"/exports", "pay", "R1", "B9", "ACME"}, {Again.TxtFileLocation.Text, Again.txtFileName.Text, Again.TxtRegular.Text, Again.txtBereavement.Text, Again.txtCompanyID.Text})
    End Sub

    <Fact>
    Public Sub CheckForUpdatesStartsTheUpdaterOnce()
        ' Under the test runner the program's startup path is the test host's folder: the updater
        ' built beside these tests is put there for this test.
        Dim Folder As String = Path.Combine(Application.StartupPath, "Payroll Export Updaters")
        Directory.CreateDirectory(Folder)
        File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Payroll Export Updaters", "Exp_Heartland_Updater.exe"), Path.Combine(Folder, "Exp_Heartland_Updater.exe"), True)
        Try
            Dim Form As Exp_Heartland = Start()
            Form.tpCheckForUpdates()
            ' Waits up to ten seconds (50 × 200 ms) for the first updater process to appear.
            For Wait As Integer = 1 To 50
                If Process.GetProcessesByName("Exp_Heartland_Updater").Length > 0 Then Exit For
                Threading.Thread.Sleep(200)
            Next
            Form.tpCheckForUpdates()
            ' The pause gives a wrongly started second updater time to appear before the count.
            Threading.Thread.Sleep(1000)
            Assert.Single(Process.GetProcessesByName("Exp_Heartland_Updater"))
        Finally
            For Each Updater As Process In Process.GetProcessesByName("Exp_Heartland_Updater")
                ' Runs even when an assertion fails, so no updater stays open and the copied
                ' folder is removed.
                Process.GetProcessById(Updater.Id).Kill()
            Next
            Directory.Delete(Folder, True)
        End Try
    End Sub

End Class

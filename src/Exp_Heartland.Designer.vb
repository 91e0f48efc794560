<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Exp_Heartland
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Exp_Heartland))
        Me.TxtFileLocation = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.BtnClose = New System.Windows.Forms.Button
        Me.BtnBrowse = New System.Windows.Forms.Button
        Me.FolderBrowser = New System.Windows.Forms.FolderBrowserDialog
        Me.txtFileName = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.BtnExport = New System.Windows.Forms.Button
        Me.Pic = New System.Windows.Forms.PictureBox
        Me.GrpBoxWageCodes = New System.Windows.Forms.GroupBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtOT3 = New System.Windows.Forms.TextBox
        Me.txtBereavement = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtJury = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtPTO = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.TxtSick = New System.Windows.Forms.TextBox
        Me.LblSick = New System.Windows.Forms.Label
        Me.TxtHoliday = New System.Windows.Forms.TextBox
        Me.LblHoliday = New System.Windows.Forms.Label
        Me.LblVacation = New System.Windows.Forms.Label
        Me.TxtVac = New System.Windows.Forms.TextBox
        Me.LblOT2 = New System.Windows.Forms.Label
        Me.TxtOT2 = New System.Windows.Forms.TextBox
        Me.LblOT1 = New System.Windows.Forms.Label
        Me.TxtOT1 = New System.Windows.Forms.TextBox
        Me.LblReg = New System.Windows.Forms.Label
        Me.TxtRegular = New System.Windows.Forms.TextBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.lblPayPeriodHeader = New System.Windows.Forms.Label
        Me.cboxCompany = New System.Windows.Forms.ComboBox
        Me.bsCompany = New System.Windows.Forms.BindingSource(Me.components)
        Me.DsTPData = New Paylocity.dsTPData
        Me.cboxPayPeriods = New System.Windows.Forms.ComboBox
        Me.lblPayPeriod = New System.Windows.Forms.Label
        Me.lblCompany = New System.Windows.Forms.Label
        Me.btnUpdates = New System.Windows.Forms.Button
        Me.taCompany = New Paylocity.dsTPDataTableAdapters.tblCompanyTableAdapter
        Me.DsExtractData = New Paylocity.dsExtractData
        Me.bsExtSystem = New System.Windows.Forms.BindingSource(Me.components)
        Me.taExtSystem = New Paylocity.dsExtractDataTableAdapters.tblSystemTableAdapter
        Me.bsExtProfile = New System.Windows.Forms.BindingSource(Me.components)
        Me.taExtProfile = New Paylocity.dsExtractDataTableAdapters.tblProfileTableAdapter
        Me.taTotals = New Paylocity.dsExtractDataTableAdapters.tblTotalsTableAdapter
        Me.TableAdapterManager = New Paylocity.dsExtractDataTableAdapters.TableAdapterManager
        Me.taTrans = New Paylocity.dsExtractDataTableAdapters.tblTransactionsTableAdapter
        Me.btnUserGuide = New System.Windows.Forms.Button
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtCompanyID = New System.Windows.Forms.TextBox
        CType(Me.Pic, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpBoxWageCodes.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.bsCompany, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsTPData, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsExtractData, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsExtSystem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsExtProfile, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TxtFileLocation
        '
        Me.TxtFileLocation.Location = New System.Drawing.Point(155, 227)
        Me.TxtFileLocation.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TxtFileLocation.Name = "TxtFileLocation"
        Me.TxtFileLocation.ReadOnly = True
        Me.TxtFileLocation.Size = New System.Drawing.Size(279, 20)
        Me.TxtFileLocation.TabIndex = 10
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(26, 230)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(125, 16)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Exported File Location:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'BtnClose
        '
        Me.BtnClose.Location = New System.Drawing.Point(364, 654)
        Me.BtnClose.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.BtnClose.Name = "BtnClose"
        Me.BtnClose.Size = New System.Drawing.Size(64, 26)
        Me.BtnClose.TabIndex = 2
        Me.BtnClose.Text = "Close"
        Me.BtnClose.UseVisualStyleBackColor = True
        '
        'BtnBrowse
        '
        Me.BtnBrowse.Font = New System.Drawing.Font("Trebuchet MS", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnBrowse.Location = New System.Drawing.Point(378, 250)
        Me.BtnBrowse.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.BtnBrowse.Name = "BtnBrowse"
        Me.BtnBrowse.Size = New System.Drawing.Size(56, 20)
        Me.BtnBrowse.TabIndex = 3
        Me.BtnBrowse.Text = "Browse"
        Me.BtnBrowse.UseVisualStyleBackColor = True
        '
        'FolderBrowser
        '
        Me.FolderBrowser.SelectedPath = "C:\ZalvaRex\TA\EXPORT"
        '
        'txtFileName
        '
        Me.txtFileName.Location = New System.Drawing.Point(155, 271)
        Me.txtFileName.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtFileName.Name = "txtFileName"
        Me.txtFileName.Size = New System.Drawing.Size(92, 20)
        Me.txtFileName.TabIndex = 8
        Me.txtFileName.Text = "Export.csv"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(90, 271)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(59, 16)
        Me.Label2.TabIndex = 9
        Me.Label2.Text = "File Name:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'BtnExport
        '
        Me.BtnExport.Location = New System.Drawing.Point(303, 191)
        Me.BtnExport.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.BtnExport.Name = "BtnExport"
        Me.BtnExport.Size = New System.Drawing.Size(81, 26)
        Me.BtnExport.TabIndex = 10
        Me.BtnExport.Text = "Export"
        Me.BtnExport.UseVisualStyleBackColor = True
        '
        'Pic
        '
        Me.Pic.Image = My.Resources.Resources.header__Heartland
        Me.Pic.Location = New System.Drawing.Point(-1, -3)
        Me.Pic.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Pic.Name = "Pic"
        Me.Pic.Size = New System.Drawing.Size(458, 80)
        Me.Pic.TabIndex = 11
        Me.Pic.TabStop = False
        '
        'GrpBoxWageCodes
        '
        Me.GrpBoxWageCodes.Controls.Add(Me.Label6)
        Me.GrpBoxWageCodes.Controls.Add(Me.txtOT3)
        Me.GrpBoxWageCodes.Controls.Add(Me.txtBereavement)
        Me.GrpBoxWageCodes.Controls.Add(Me.BtnExport)
        Me.GrpBoxWageCodes.Controls.Add(Me.Label5)
        Me.GrpBoxWageCodes.Controls.Add(Me.txtJury)
        Me.GrpBoxWageCodes.Controls.Add(Me.Label4)
        Me.GrpBoxWageCodes.Controls.Add(Me.txtPTO)
        Me.GrpBoxWageCodes.Controls.Add(Me.Label3)
        Me.GrpBoxWageCodes.Controls.Add(Me.TxtSick)
        Me.GrpBoxWageCodes.Controls.Add(Me.LblSick)
        Me.GrpBoxWageCodes.Controls.Add(Me.TxtHoliday)
        Me.GrpBoxWageCodes.Controls.Add(Me.LblHoliday)
        Me.GrpBoxWageCodes.Controls.Add(Me.LblVacation)
        Me.GrpBoxWageCodes.Controls.Add(Me.TxtVac)
        Me.GrpBoxWageCodes.Controls.Add(Me.LblOT2)
        Me.GrpBoxWageCodes.Controls.Add(Me.TxtOT2)
        Me.GrpBoxWageCodes.Controls.Add(Me.LblOT1)
        Me.GrpBoxWageCodes.Controls.Add(Me.TxtOT1)
        Me.GrpBoxWageCodes.Controls.Add(Me.LblReg)
        Me.GrpBoxWageCodes.Controls.Add(Me.TxtRegular)
        Me.GrpBoxWageCodes.Location = New System.Drawing.Point(24, 369)
        Me.GrpBoxWageCodes.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GrpBoxWageCodes.Name = "GrpBoxWageCodes"
        Me.GrpBoxWageCodes.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GrpBoxWageCodes.Size = New System.Drawing.Size(410, 239)
        Me.GrpBoxWageCodes.TabIndex = 12
        Me.GrpBoxWageCodes.TabStop = False
        Me.GrpBoxWageCodes.Text = "Earning Codes"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(32, 128)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(88, 16)
        Me.Label6.TabIndex = 19
        Me.Label6.Text = "Overtime 3:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtOT3
        '
        Me.txtOT3.Location = New System.Drawing.Point(126, 128)
        Me.txtOT3.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtOT3.Name = "txtOT3"
        Me.txtOT3.Size = New System.Drawing.Size(36, 20)
        Me.txtOT3.TabIndex = 18
        Me.txtOT3.Text = "00"
        '
        'txtBereavement
        '
        Me.txtBereavement.Location = New System.Drawing.Point(340, 96)
        Me.txtBereavement.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtBereavement.Name = "txtBereavement"
        Me.txtBereavement.Size = New System.Drawing.Size(36, 20)
        Me.txtBereavement.TabIndex = 17
        Me.txtBereavement.Text = "00"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(202, 96)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(132, 16)
        Me.Label5.TabIndex = 16
        Me.Label5.Text = "Bereavement:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtJury
        '
        Me.txtJury.Location = New System.Drawing.Point(340, 61)
        Me.txtJury.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtJury.Name = "txtJury"
        Me.txtJury.Size = New System.Drawing.Size(36, 20)
        Me.txtJury.TabIndex = 15
        Me.txtJury.Text = "00"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(202, 61)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(132, 16)
        Me.Label4.TabIndex = 14
        Me.Label4.Text = "Jury Duty:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPTO
        '
        Me.txtPTO.Location = New System.Drawing.Point(340, 128)
        Me.txtPTO.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtPTO.Name = "txtPTO"
        Me.txtPTO.Size = New System.Drawing.Size(36, 20)
        Me.txtPTO.TabIndex = 13
        Me.txtPTO.Text = "00"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(202, 128)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(132, 16)
        Me.Label3.TabIndex = 12
        Me.Label3.Text = "Personal Time Off (PTO):"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtSick
        '
        Me.TxtSick.Location = New System.Drawing.Point(126, 195)
        Me.TxtSick.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TxtSick.Name = "TxtSick"
        Me.TxtSick.Size = New System.Drawing.Size(36, 20)
        Me.TxtSick.TabIndex = 11
        Me.TxtSick.Text = "04"
        '
        'LblSick
        '
        Me.LblSick.Location = New System.Drawing.Point(34, 195)
        Me.LblSick.Name = "LblSick"
        Me.LblSick.Size = New System.Drawing.Size(86, 16)
        Me.LblSick.TabIndex = 10
        Me.LblSick.Text = "Sick:"
        Me.LblSick.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtHoliday
        '
        Me.TxtHoliday.Location = New System.Drawing.Point(340, 25)
        Me.TxtHoliday.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TxtHoliday.Name = "TxtHoliday"
        Me.TxtHoliday.Size = New System.Drawing.Size(36, 20)
        Me.TxtHoliday.TabIndex = 9
        Me.TxtHoliday.Text = "05"
        '
        'LblHoliday
        '
        Me.LblHoliday.Location = New System.Drawing.Point(251, 25)
        Me.LblHoliday.Name = "LblHoliday"
        Me.LblHoliday.Size = New System.Drawing.Size(85, 16)
        Me.LblHoliday.TabIndex = 8
        Me.LblHoliday.Text = "Holiday:"
        Me.LblHoliday.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LblVacation
        '
        Me.LblVacation.Location = New System.Drawing.Point(32, 166)
        Me.LblVacation.Name = "LblVacation"
        Me.LblVacation.Size = New System.Drawing.Size(88, 16)
        Me.LblVacation.TabIndex = 7
        Me.LblVacation.Text = "Vacation:"
        Me.LblVacation.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtVac
        '
        Me.TxtVac.Location = New System.Drawing.Point(126, 163)
        Me.TxtVac.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TxtVac.Name = "TxtVac"
        Me.TxtVac.Size = New System.Drawing.Size(36, 20)
        Me.TxtVac.TabIndex = 6
        Me.TxtVac.Text = "03"
        '
        'LblOT2
        '
        Me.LblOT2.Location = New System.Drawing.Point(34, 93)
        Me.LblOT2.Name = "LblOT2"
        Me.LblOT2.Size = New System.Drawing.Size(88, 16)
        Me.LblOT2.TabIndex = 5
        Me.LblOT2.Text = "Overtime 2:"
        Me.LblOT2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtOT2
        '
        Me.TxtOT2.Location = New System.Drawing.Point(126, 93)
        Me.TxtOT2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TxtOT2.Name = "TxtOT2"
        Me.TxtOT2.Size = New System.Drawing.Size(36, 20)
        Me.TxtOT2.TabIndex = 4
        Me.TxtOT2.Text = "00"
        '
        'LblOT1
        '
        Me.LblOT1.Location = New System.Drawing.Point(34, 59)
        Me.LblOT1.Name = "LblOT1"
        Me.LblOT1.Size = New System.Drawing.Size(88, 16)
        Me.LblOT1.TabIndex = 3
        Me.LblOT1.Text = "Overtime 1:"
        Me.LblOT1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtOT1
        '
        Me.TxtOT1.Location = New System.Drawing.Point(126, 58)
        Me.TxtOT1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TxtOT1.Name = "TxtOT1"
        Me.TxtOT1.Size = New System.Drawing.Size(36, 20)
        Me.TxtOT1.TabIndex = 2
        Me.TxtOT1.Text = "02"
        '
        'LblReg
        '
        Me.LblReg.Location = New System.Drawing.Point(34, 22)
        Me.LblReg.Name = "LblReg"
        Me.LblReg.Size = New System.Drawing.Size(88, 20)
        Me.LblReg.TabIndex = 1
        Me.LblReg.Text = "Regular:"
        Me.LblReg.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtRegular
        '
        Me.TxtRegular.Location = New System.Drawing.Point(126, 25)
        Me.TxtRegular.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TxtRegular.Name = "TxtRegular"
        Me.TxtRegular.Size = New System.Drawing.Size(36, 20)
        Me.TxtRegular.TabIndex = 0
        Me.TxtRegular.Text = "01"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.Control
        Me.Panel1.Controls.Add(Me.lblPayPeriodHeader)
        Me.Panel1.Controls.Add(Me.cboxCompany)
        Me.Panel1.Controls.Add(Me.cboxPayPeriods)
        Me.Panel1.Controls.Add(Me.lblPayPeriod)
        Me.Panel1.Controls.Add(Me.lblCompany)
        Me.Panel1.Location = New System.Drawing.Point(1, 76)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(456, 131)
        Me.Panel1.TabIndex = 18
        '
        'lblPayPeriodHeader
        '
        Me.lblPayPeriodHeader.Font = New System.Drawing.Font("Trebuchet MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPayPeriodHeader.Location = New System.Drawing.Point(10, 12)
        Me.lblPayPeriodHeader.Name = "lblPayPeriodHeader"
        Me.lblPayPeriodHeader.Size = New System.Drawing.Size(150, 16)
        Me.lblPayPeriodHeader.TabIndex = 23
        Me.lblPayPeriodHeader.Text = "Pay Period to Export"
        Me.lblPayPeriodHeader.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cboxCompany
        '
        Me.cboxCompany.DataSource = Me.bsCompany
        Me.cboxCompany.DisplayMember = "NameCompany"
        Me.cboxCompany.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboxCompany.FormattingEnabled = True
        Me.cboxCompany.Location = New System.Drawing.Point(118, 45)
        Me.cboxCompany.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.cboxCompany.Name = "cboxCompany"
        Me.cboxCompany.Size = New System.Drawing.Size(237, 24)
        Me.cboxCompany.TabIndex = 22
        Me.cboxCompany.ValueMember = "idxCompany"
        '
        'bsCompany
        '
        Me.bsCompany.DataMember = "tblCompany"
        Me.bsCompany.DataSource = Me.DsTPData
        '
        'DsTPData
        '
        Me.DsTPData.DataSetName = "dsTPData"
        Me.DsTPData.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'cboxPayPeriods
        '
        Me.cboxPayPeriods.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboxPayPeriods.FormattingEnabled = True
        Me.cboxPayPeriods.Location = New System.Drawing.Point(118, 86)
        Me.cboxPayPeriods.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.cboxPayPeriods.MaxDropDownItems = 100
        Me.cboxPayPeriods.Name = "cboxPayPeriods"
        Me.cboxPayPeriods.Size = New System.Drawing.Size(237, 24)
        Me.cboxPayPeriods.TabIndex = 21
        '
        'lblPayPeriod
        '
        Me.lblPayPeriod.Location = New System.Drawing.Point(28, 86)
        Me.lblPayPeriod.Name = "lblPayPeriod"
        Me.lblPayPeriod.Size = New System.Drawing.Size(87, 16)
        Me.lblPayPeriod.TabIndex = 20
        Me.lblPayPeriod.Text = "Pay Period:"
        Me.lblPayPeriod.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCompany
        '
        Me.lblCompany.Location = New System.Drawing.Point(25, 48)
        Me.lblCompany.Name = "lblCompany"
        Me.lblCompany.Size = New System.Drawing.Size(90, 16)
        Me.lblCompany.TabIndex = 19
        Me.lblCompany.Text = "Company:"
        Me.lblCompany.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnUpdates
        '
        Me.btnUpdates.Font = New System.Drawing.Font("Trebuchet MS", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUpdates.Location = New System.Drawing.Point(24, 626)
        Me.btnUpdates.Name = "btnUpdates"
        Me.btnUpdates.Size = New System.Drawing.Size(107, 23)
        Me.btnUpdates.TabIndex = 24
        Me.btnUpdates.Text = "Check for Updates..."
        Me.btnUpdates.UseVisualStyleBackColor = True
        '
        'taCompany
        '
        Me.taCompany.ClearBeforeFill = True
        '
        'DsExtractData
        '
        Me.DsExtractData.DataSetName = "dsExtractData"
        Me.DsExtractData.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'bsExtSystem
        '
        Me.bsExtSystem.DataMember = "tblSystem"
        Me.bsExtSystem.DataSource = Me.DsExtractData
        '
        'taExtSystem
        '
        Me.taExtSystem.ClearBeforeFill = True
        '
        'bsExtProfile
        '
        Me.bsExtProfile.DataMember = "tblProfile"
        Me.bsExtProfile.DataSource = Me.DsExtractData
        '
        'taExtProfile
        '
        Me.taExtProfile.ClearBeforeFill = True
        '
        'taTotals
        '
        Me.taTotals.ClearBeforeFill = True
        '
        'TableAdapterManager
        '
        Me.TableAdapterManager.BackupDataSetBeforeUpdate = False
        Me.TableAdapterManager.tblCompanyTableAdapter = Nothing
        Me.TableAdapterManager.tblDepartmentTableAdapter = Nothing
        Me.TableAdapterManager.tblHolidaysTableAdapter = Nothing
        Me.TableAdapterManager.tblLocationTableAdapter = Nothing
        Me.TableAdapterManager.tblOvertimeTableAdapter = Nothing
        Me.TableAdapterManager.tblPayTypeTableAdapter = Nothing
        Me.TableAdapterManager.tblProfileTableAdapter = Me.taExtProfile
        Me.TableAdapterManager.tblShiftTableAdapter = Nothing
        Me.TableAdapterManager.tblSystemTableAdapter = Me.taExtSystem
        Me.TableAdapterManager.tblTotalsTableAdapter = Me.taTotals
        Me.TableAdapterManager.tblTransactionsTableAdapter = Nothing
        Me.TableAdapterManager.UpdateOrder = Paylocity.dsExtractDataTableAdapters.TableAdapterManager.UpdateOrderOption.InsertUpdateDelete
        '
        'taTrans
        '
        Me.taTrans.ClearBeforeFill = True
        '
        'btnUserGuide
        '
        Me.btnUserGuide.Font = New System.Drawing.Font("Trebuchet MS", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUserGuide.Location = New System.Drawing.Point(23, 657)
        Me.btnUserGuide.Name = "btnUserGuide"
        Me.btnUserGuide.Size = New System.Drawing.Size(107, 23)
        Me.btnUserGuide.TabIndex = 27
        Me.btnUserGuide.Text = "User Guide..."
        Me.btnUserGuide.UseVisualStyleBackColor = True
        Me.btnUserGuide.Visible = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(42, 311)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(108, 16)
        Me.Label7.TabIndex = 29
        Me.Label7.Text = "Company Identifier:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCompanyID
        '
        Me.txtCompanyID.Location = New System.Drawing.Point(155, 310)
        Me.txtCompanyID.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtCompanyID.Name = "txtCompanyID"
        Me.txtCompanyID.Size = New System.Drawing.Size(92, 20)
        Me.txtCompanyID.TabIndex = 28
        Me.txtCompanyID.Text = "HRTL"
        '
        'Exp_Heartland
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(454, 693)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtCompanyID)
        Me.Controls.Add(Me.btnUserGuide)
        Me.Controls.Add(Me.btnUpdates)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.GrpBoxWageCodes)
        Me.Controls.Add(Me.Pic)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtFileName)
        Me.Controls.Add(Me.BtnBrowse)
        Me.Controls.Add(Me.BtnClose)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TxtFileLocation)
        Me.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "Exp_Heartland"
        Me.Text = "Heartland Export"
        CType(Me.Pic, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpBoxWageCodes.ResumeLayout(False)
        Me.GrpBoxWageCodes.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        CType(Me.bsCompany, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsTPData, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsExtractData, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsExtSystem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsExtProfile, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TxtFileLocation As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents BtnClose As System.Windows.Forms.Button
    Friend WithEvents BtnBrowse As System.Windows.Forms.Button
    Friend WithEvents FolderBrowser As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents txtFileName As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents BtnExport As System.Windows.Forms.Button
    Friend WithEvents Pic As System.Windows.Forms.PictureBox
    Friend WithEvents GrpBoxWageCodes As System.Windows.Forms.GroupBox
    Friend WithEvents LblHoliday As System.Windows.Forms.Label
    Friend WithEvents LblVacation As System.Windows.Forms.Label
    Friend WithEvents TxtVac As System.Windows.Forms.TextBox
    Friend WithEvents LblOT2 As System.Windows.Forms.Label
    Friend WithEvents TxtOT2 As System.Windows.Forms.TextBox
    Friend WithEvents LblOT1 As System.Windows.Forms.Label
    Friend WithEvents TxtOT1 As System.Windows.Forms.TextBox
    Friend WithEvents LblReg As System.Windows.Forms.Label
    Friend WithEvents TxtRegular As System.Windows.Forms.TextBox
    Friend WithEvents TxtSick As System.Windows.Forms.TextBox
    Friend WithEvents LblSick As System.Windows.Forms.Label
    Friend WithEvents TxtHoliday As System.Windows.Forms.TextBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lblPayPeriodHeader As System.Windows.Forms.Label
    Friend WithEvents cboxCompany As System.Windows.Forms.ComboBox
    Friend WithEvents cboxPayPeriods As System.Windows.Forms.ComboBox
    Friend WithEvents lblPayPeriod As System.Windows.Forms.Label
    Friend WithEvents lblCompany As System.Windows.Forms.Label
    Friend WithEvents DsTPData As Paylocity.dsTPData
    Friend WithEvents bsCompany As System.Windows.Forms.BindingSource
    Friend WithEvents taCompany As Paylocity.dsTPDataTableAdapters.tblCompanyTableAdapter
    Friend WithEvents DsExtractData As Paylocity.dsExtractData
    Friend WithEvents bsExtSystem As System.Windows.Forms.BindingSource
    Friend WithEvents taExtSystem As Paylocity.dsExtractDataTableAdapters.tblSystemTableAdapter
    Friend WithEvents taExtProfile As Paylocity.dsExtractDataTableAdapters.tblProfileTableAdapter
    Friend WithEvents bsExtProfile As System.Windows.Forms.BindingSource
    Friend WithEvents taTotals As Paylocity.dsExtractDataTableAdapters.tblTotalsTableAdapter
    Friend WithEvents TableAdapterManager As Paylocity.dsExtractDataTableAdapters.TableAdapterManager
    Friend WithEvents btnUpdates As System.Windows.Forms.Button
    Friend WithEvents taTrans As Paylocity.dsExtractDataTableAdapters.tblTransactionsTableAdapter
    Friend WithEvents txtPTO As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtJury As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtOT3 As System.Windows.Forms.TextBox
    Friend WithEvents txtBereavement As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents btnUserGuide As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtCompanyID As System.Windows.Forms.TextBox

End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Exp_ADPTimesaver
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Exp_ADPTimesaver))
        Me.TxtFileLocation = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.BtnClose = New System.Windows.Forms.Button()
        Me.BtnBrowse = New System.Windows.Forms.Button()
        Me.FolderBrowser = New System.Windows.Forms.FolderBrowserDialog()
        Me.TxtFileName = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.BtnExport = New System.Windows.Forms.Button()
        Me.Pic = New System.Windows.Forms.PictureBox()
        Me.GrpBoxWageCodes = New System.Windows.Forms.GroupBox()
        Me.TxtSick = New System.Windows.Forms.TextBox()
        Me.LblSick = New System.Windows.Forms.Label()
        Me.TxtHoliday = New System.Windows.Forms.TextBox()
        Me.LblHoliday = New System.Windows.Forms.Label()
        Me.LblVacation = New System.Windows.Forms.Label()
        Me.TxtVac = New System.Windows.Forms.TextBox()
        Me.LblOT2 = New System.Windows.Forms.Label()
        Me.TxtOT2 = New System.Windows.Forms.TextBox()
        Me.LblOT1 = New System.Windows.Forms.Label()
        Me.TxtOT1 = New System.Windows.Forms.TextBox()
        Me.LblReg = New System.Windows.Forms.Label()
        Me.TxtRegular = New System.Windows.Forms.TextBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnUpdates = New System.Windows.Forms.Button()
        Me.lblPayPeriodHeader = New System.Windows.Forms.Label()
        Me.cboxCompany = New System.Windows.Forms.ComboBox()
        Me.bsCompany = New System.Windows.Forms.BindingSource(Me.components)
        Me.DsTPData = New LordaRia.dsTPData()
        Me.cboxPayPeriods = New System.Windows.Forms.ComboBox()
        Me.lblPayPeriod = New System.Windows.Forms.Label()
        Me.lblCompany = New System.Windows.Forms.Label()
        Me.taCompany = New LordaRia.dsTPDataTableAdapters.tblCompanyTableAdapter()
        Me.DsExtractData = New LordaRia.dsExtractData()
        Me.bsExtSystem = New System.Windows.Forms.BindingSource(Me.components)
        Me.taExtSystem = New LordaRia.dsExtractDataTableAdapters.tblSystemTableAdapter()
        Me.bsExtProfile = New System.Windows.Forms.BindingSource(Me.components)
        Me.taExtProfile = New LordaRia.dsExtractDataTableAdapters.tblProfileTableAdapter()
        Me.taTotals = New LordaRia.dsExtractDataTableAdapters.tblTotalsTableAdapter()
        Me.TableAdapterManager = New LordaRia.dsExtractDataTableAdapters.TableAdapterManager()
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
        Me.TxtFileLocation.Location = New System.Drawing.Point(153, 238)
        Me.TxtFileLocation.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TxtFileLocation.Name = "TxtFileLocation"
        Me.TxtFileLocation.ReadOnly = True
        Me.TxtFileLocation.Size = New System.Drawing.Size(203, 20)
        Me.TxtFileLocation.TabIndex = 10
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(24, 241)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(125, 16)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Exported File Location:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'BtnClose
        '
        Me.BtnClose.Location = New System.Drawing.Point(350, 580)
        Me.BtnClose.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.BtnClose.Name = "BtnClose"
        Me.BtnClose.Size = New System.Drawing.Size(82, 32)
        Me.BtnClose.TabIndex = 2
        Me.BtnClose.Text = "Close"
        Me.BtnClose.UseVisualStyleBackColor = True
        '
        'BtnBrowse
        '
        Me.BtnBrowse.Location = New System.Drawing.Point(370, 238)
        Me.BtnBrowse.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.BtnBrowse.Name = "BtnBrowse"
        Me.BtnBrowse.Size = New System.Drawing.Size(62, 25)
        Me.BtnBrowse.TabIndex = 3
        Me.BtnBrowse.Text = "Browse"
        Me.BtnBrowse.UseVisualStyleBackColor = True
        '
        'FolderBrowser
        '
        Me.FolderBrowser.SelectedPath = "C:\ZalvaRex\TA\EXPORT"
        '
        'TxtFileName
        '
        Me.TxtFileName.Location = New System.Drawing.Point(153, 278)
        Me.TxtFileName.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TxtFileName.Name = "TxtFileName"
        Me.TxtFileName.Size = New System.Drawing.Size(153, 20)
        Me.TxtFileName.TabIndex = 8
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(90, 280)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(59, 16)
        Me.Label2.TabIndex = 9
        Me.Label2.Text = "File Name:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'BtnExport
        '
        Me.BtnExport.Location = New System.Drawing.Point(350, 390)
        Me.BtnExport.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.BtnExport.Name = "BtnExport"
        Me.BtnExport.Size = New System.Drawing.Size(81, 32)
        Me.BtnExport.TabIndex = 10
        Me.BtnExport.Text = "Export"
        Me.BtnExport.UseVisualStyleBackColor = True
        '
        'Pic
        '
        Me.Pic.Image = My.Resources.Resources.header__ADPTimeSaver
        Me.Pic.Location = New System.Drawing.Point(-1, -3)
        Me.Pic.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Pic.Name = "Pic"
        Me.Pic.Size = New System.Drawing.Size(458, 80)
        Me.Pic.TabIndex = 11
        Me.Pic.TabStop = False
        '
        'GrpBoxWageCodes
        '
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
        Me.GrpBoxWageCodes.Location = New System.Drawing.Point(62, 368)
        Me.GrpBoxWageCodes.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GrpBoxWageCodes.Name = "GrpBoxWageCodes"
        Me.GrpBoxWageCodes.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GrpBoxWageCodes.Size = New System.Drawing.Size(264, 244)
        Me.GrpBoxWageCodes.TabIndex = 12
        Me.GrpBoxWageCodes.TabStop = False
        Me.GrpBoxWageCodes.Text = "Pay Codes"
        '
        'TxtSick
        '
        Me.TxtSick.Location = New System.Drawing.Point(122, 191)
        Me.TxtSick.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TxtSick.Name = "TxtSick"
        Me.TxtSick.Size = New System.Drawing.Size(92, 20)
        Me.TxtSick.TabIndex = 11
        Me.TxtSick.Text = "4"
        '
        'LblSick
        '
        Me.LblSick.Location = New System.Drawing.Point(15, 191)
        Me.LblSick.Name = "LblSick"
        Me.LblSick.Size = New System.Drawing.Size(94, 16)
        Me.LblSick.TabIndex = 10
        Me.LblSick.Text = "Sick:"
        Me.LblSick.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtHoliday
        '
        Me.TxtHoliday.Location = New System.Drawing.Point(122, 158)
        Me.TxtHoliday.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TxtHoliday.Name = "TxtHoliday"
        Me.TxtHoliday.Size = New System.Drawing.Size(92, 20)
        Me.TxtHoliday.TabIndex = 9
        Me.TxtHoliday.Text = "6"
        '
        'LblHoliday
        '
        Me.LblHoliday.Location = New System.Drawing.Point(17, 158)
        Me.LblHoliday.Name = "LblHoliday"
        Me.LblHoliday.Size = New System.Drawing.Size(94, 16)
        Me.LblHoliday.TabIndex = 8
        Me.LblHoliday.Text = "Holiday:"
        Me.LblHoliday.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LblVacation
        '
        Me.LblVacation.Location = New System.Drawing.Point(15, 126)
        Me.LblVacation.Name = "LblVacation"
        Me.LblVacation.Size = New System.Drawing.Size(96, 16)
        Me.LblVacation.TabIndex = 7
        Me.LblVacation.Text = "Vacation:"
        Me.LblVacation.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtVac
        '
        Me.TxtVac.Location = New System.Drawing.Point(122, 126)
        Me.TxtVac.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TxtVac.Name = "TxtVac"
        Me.TxtVac.Size = New System.Drawing.Size(92, 20)
        Me.TxtVac.TabIndex = 6
        Me.TxtVac.Text = "5"
        '
        'LblOT2
        '
        Me.LblOT2.Location = New System.Drawing.Point(15, 92)
        Me.LblOT2.Name = "LblOT2"
        Me.LblOT2.Size = New System.Drawing.Size(96, 16)
        Me.LblOT2.TabIndex = 5
        Me.LblOT2.Text = "Overtime 2:"
        Me.LblOT2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtOT2
        '
        Me.TxtOT2.Location = New System.Drawing.Point(122, 94)
        Me.TxtOT2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TxtOT2.Name = "TxtOT2"
        Me.TxtOT2.Size = New System.Drawing.Size(92, 20)
        Me.TxtOT2.TabIndex = 4
        Me.TxtOT2.Text = "3"
        '
        'LblOT1
        '
        Me.LblOT1.Location = New System.Drawing.Point(15, 60)
        Me.LblOT1.Name = "LblOT1"
        Me.LblOT1.Size = New System.Drawing.Size(96, 16)
        Me.LblOT1.TabIndex = 3
        Me.LblOT1.Text = "Overtime 1:"
        Me.LblOT1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtOT1
        '
        Me.TxtOT1.Location = New System.Drawing.Point(122, 60)
        Me.TxtOT1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TxtOT1.Name = "TxtOT1"
        Me.TxtOT1.Size = New System.Drawing.Size(92, 20)
        Me.TxtOT1.TabIndex = 2
        Me.TxtOT1.Text = "2"
        '
        'LblReg
        '
        Me.LblReg.Location = New System.Drawing.Point(17, 22)
        Me.LblReg.Name = "LblReg"
        Me.LblReg.Size = New System.Drawing.Size(94, 20)
        Me.LblReg.TabIndex = 1
        Me.LblReg.Text = "Regular:"
        Me.LblReg.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtRegular
        '
        Me.TxtRegular.Location = New System.Drawing.Point(122, 25)
        Me.TxtRegular.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TxtRegular.Name = "TxtRegular"
        Me.TxtRegular.Size = New System.Drawing.Size(92, 20)
        Me.TxtRegular.TabIndex = 0
        Me.TxtRegular.Text = "1"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.Control
        Me.Panel1.Controls.Add(Me.btnUpdates)
        Me.Panel1.Controls.Add(Me.lblPayPeriodHeader)
        Me.Panel1.Controls.Add(Me.cboxCompany)
        Me.Panel1.Controls.Add(Me.cboxPayPeriods)
        Me.Panel1.Controls.Add(Me.lblPayPeriod)
        Me.Panel1.Controls.Add(Me.lblCompany)
        Me.Panel1.Location = New System.Drawing.Point(1, 76)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(456, 144)
        Me.Panel1.TabIndex = 18
        '
        'btnUpdates
        '
        Me.btnUpdates.Font = New System.Drawing.Font("Trebuchet MS", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUpdates.Location = New System.Drawing.Point(334, 11)
        Me.btnUpdates.Name = "btnUpdates"
        Me.btnUpdates.Size = New System.Drawing.Size(107, 23)
        Me.btnUpdates.TabIndex = 24
        Me.btnUpdates.Text = "Check for Updates..."
        Me.btnUpdates.UseVisualStyleBackColor = True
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
        Me.cboxCompany.Location = New System.Drawing.Point(118, 55)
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
        Me.cboxPayPeriods.Location = New System.Drawing.Point(118, 96)
        Me.cboxPayPeriods.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.cboxPayPeriods.MaxDropDownItems = 100
        Me.cboxPayPeriods.Name = "cboxPayPeriods"
        Me.cboxPayPeriods.Size = New System.Drawing.Size(237, 24)
        Me.cboxPayPeriods.TabIndex = 21
        '
        'lblPayPeriod
        '
        Me.lblPayPeriod.Location = New System.Drawing.Point(28, 96)
        Me.lblPayPeriod.Name = "lblPayPeriod"
        Me.lblPayPeriod.Size = New System.Drawing.Size(87, 16)
        Me.lblPayPeriod.TabIndex = 20
        Me.lblPayPeriod.Text = "Pay Period:"
        Me.lblPayPeriod.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCompany
        '
        Me.lblCompany.Location = New System.Drawing.Point(25, 58)
        Me.lblCompany.Name = "lblCompany"
        Me.lblCompany.Size = New System.Drawing.Size(90, 16)
        Me.lblCompany.TabIndex = 19
        Me.lblCompany.Text = "Company:"
        Me.lblCompany.TextAlign = System.Drawing.ContentAlignment.MiddleRight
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
        Me.TableAdapterManager.UpdateOrder = LordaRia.dsExtractDataTableAdapters.TableAdapterManager.UpdateOrderOption.InsertUpdateDelete
        '
        'Exp_ADPTimesaver
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(454, 632)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.GrpBoxWageCodes)
        Me.Controls.Add(Me.Pic)
        Me.Controls.Add(Me.BtnExport)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TxtFileName)
        Me.Controls.Add(Me.BtnBrowse)
        Me.Controls.Add(Me.BtnClose)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TxtFileLocation)
        Me.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "Exp_ADPTimesaver"
        Me.Text = "ADP Timesaver"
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
    Friend WithEvents TxtFileName As System.Windows.Forms.TextBox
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
    Friend WithEvents DsTPData As LordaRia.dsTPData
    Friend WithEvents bsCompany As System.Windows.Forms.BindingSource
    Friend WithEvents taCompany As LordaRia.dsTPDataTableAdapters.tblCompanyTableAdapter
    Friend WithEvents DsExtractData As LordaRia.dsExtractData
    Friend WithEvents bsExtSystem As System.Windows.Forms.BindingSource
    Friend WithEvents taExtSystem As LordaRia.dsExtractDataTableAdapters.tblSystemTableAdapter
    Friend WithEvents taExtProfile As LordaRia.dsExtractDataTableAdapters.tblProfileTableAdapter
    Friend WithEvents bsExtProfile As System.Windows.Forms.BindingSource
    Friend WithEvents taTotals As LordaRia.dsExtractDataTableAdapters.tblTotalsTableAdapter
    Friend WithEvents TableAdapterManager As LordaRia.dsExtractDataTableAdapters.TableAdapterManager
    Friend WithEvents btnUpdates As System.Windows.Forms.Button
End Class

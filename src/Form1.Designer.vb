<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.DataGrid1 = New System.Windows.Forms.DataGrid
        Me.DataGridTableStyle1 = New System.Windows.Forms.DataGridTableStyle
        Me.DataGridTextBoxColumn1 = New System.Windows.Forms.DataGridTextBoxColumn
        Me.DataGridTextBoxColumn2 = New System.Windows.Forms.DataGridTextBoxColumn
        Me.LblCount = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.BtnSave = New System.Windows.Forms.Button
        Me.BtnClear = New System.Windows.Forms.Button
        Me.LblUserID = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.TbxScanData = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.BtnDel = New System.Windows.Forms.Button
        Me.Barcode1 = New Barcode.Barcode
        Me.SuspendLayout()
        '
        'DataGrid1
        '
        Me.DataGrid1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataGrid1.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.DataGrid1.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.DataGrid1.Location = New System.Drawing.Point(3, 28)
        Me.DataGrid1.Name = "DataGrid1"
        Me.DataGrid1.RowHeadersVisible = False
        Me.DataGrid1.Size = New System.Drawing.Size(312, 205)
        Me.DataGrid1.TabIndex = 0
        Me.DataGrid1.TableStyles.Add(Me.DataGridTableStyle1)
        '
        'DataGridTableStyle1
        '
        Me.DataGridTableStyle1.GridColumnStyles.Add(Me.DataGridTextBoxColumn1)
        Me.DataGridTableStyle1.GridColumnStyles.Add(Me.DataGridTextBoxColumn2)
        Me.DataGridTableStyle1.MappingName = "CS_STUFF_CHECK"
        '
        'DataGridTextBoxColumn1
        '
        Me.DataGridTextBoxColumn1.Format = ""
        Me.DataGridTextBoxColumn1.FormatInfo = Nothing
        Me.DataGridTextBoxColumn1.HeaderText = "Object No"
        Me.DataGridTextBoxColumn1.MappingName = "OBJECT_NO"
        Me.DataGridTextBoxColumn1.Width = 100
        '
        'DataGridTextBoxColumn2
        '
        Me.DataGridTextBoxColumn2.Format = ""
        Me.DataGridTextBoxColumn2.FormatInfo = Nothing
        Me.DataGridTextBoxColumn2.HeaderText = "Object Name"
        Me.DataGridTextBoxColumn2.MappingName = "OBJECT_NAME"
        Me.DataGridTextBoxColumn2.Width = 180
        '
        'LblCount
        '
        Me.LblCount.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LblCount.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.LblCount.Location = New System.Drawing.Point(80, 248)
        Me.LblCount.Name = "LblCount"
        Me.LblCount.Size = New System.Drawing.Size(30, 13)
        Me.LblCount.Text = "0"
        Me.LblCount.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label12
        '
        Me.Label12.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.Label12.Location = New System.Drawing.Point(63, 236)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(71, 15)
        Me.Label12.Text = "Scan Count"
        '
        'BtnSave
        '
        Me.BtnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnSave.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.BtnSave.ForeColor = System.Drawing.Color.MediumBlue
        Me.BtnSave.Location = New System.Drawing.Point(263, 236)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(52, 26)
        Me.BtnSave.TabIndex = 31
        Me.BtnSave.Text = "Save"
        '
        'BtnClear
        '
        Me.BtnClear.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnClear.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.BtnClear.ForeColor = System.Drawing.Color.DarkRed
        Me.BtnClear.Location = New System.Drawing.Point(204, 236)
        Me.BtnClear.Name = "BtnClear"
        Me.BtnClear.Size = New System.Drawing.Size(53, 26)
        Me.BtnClear.TabIndex = 30
        Me.BtnClear.Text = "Clear"
        '
        'LblUserID
        '
        Me.LblUserID.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LblUserID.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.LblUserID.ForeColor = System.Drawing.Color.DodgerBlue
        Me.LblUserID.Location = New System.Drawing.Point(1, 249)
        Me.LblUserID.Name = "LblUserID"
        Me.LblUserID.Size = New System.Drawing.Size(52, 12)
        Me.LblUserID.Text = "UserID"
        Me.LblUserID.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label11
        '
        Me.Label11.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.Label11.Location = New System.Drawing.Point(-1, 236)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(52, 15)
        Me.Label11.Text = "Checker"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'TbxScanData
        '
        Me.TbxScanData.Location = New System.Drawing.Point(94, 3)
        Me.TbxScanData.Name = "TbxScanData"
        Me.TbxScanData.Size = New System.Drawing.Size(221, 23)
        Me.TbxScanData.TabIndex = 39
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.Label1.Location = New System.Drawing.Point(3, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(94, 15)
        Me.Label1.Text = "Scan ObjectNo"
        '
        'BtnDel
        '
        Me.BtnDel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnDel.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.BtnDel.ForeColor = System.Drawing.Color.IndianRed
        Me.BtnDel.Location = New System.Drawing.Point(145, 236)
        Me.BtnDel.Name = "BtnDel"
        Me.BtnDel.Size = New System.Drawing.Size(53, 26)
        Me.BtnDel.TabIndex = 30
        Me.BtnDel.Text = "Del"
        '
        'Barcode1
        '
        Me.Barcode1.DecoderParameters.CODABAR = Barcode.DisabledEnabled.Enabled
        Me.Barcode1.DecoderParameters.CODABARParams.ClsiEditing = False
        Me.Barcode1.DecoderParameters.CODABARParams.NotisEditing = False
        Me.Barcode1.DecoderParameters.CODABARParams.Redundancy = True
        Me.Barcode1.DecoderParameters.CODE128 = Barcode.DisabledEnabled.Enabled
        Me.Barcode1.DecoderParameters.CODE128Params.EAN128 = True
        Me.Barcode1.DecoderParameters.CODE128Params.ISBT128 = True
        Me.Barcode1.DecoderParameters.CODE128Params.Other128 = True
        Me.Barcode1.DecoderParameters.CODE128Params.Redundancy = False
        Me.Barcode1.DecoderParameters.CODE39 = Barcode.DisabledEnabled.Enabled
        Me.Barcode1.DecoderParameters.CODE39Params.Code32Prefix = False
        Me.Barcode1.DecoderParameters.CODE39Params.Concatenation = False
        Me.Barcode1.DecoderParameters.CODE39Params.ConvertToCode32 = False
        Me.Barcode1.DecoderParameters.CODE39Params.FullAscii = False
        Me.Barcode1.DecoderParameters.CODE39Params.Redundancy = False
        Me.Barcode1.DecoderParameters.CODE39Params.ReportCheckDigit = False
        Me.Barcode1.DecoderParameters.CODE39Params.VerifyCheckDigit = False
        Me.Barcode1.DecoderParameters.CODE93 = Barcode.DisabledEnabled.[Default]
        Me.Barcode1.DecoderParameters.CODE93Params.Redundancy = False
        Me.Barcode1.DecoderParameters.D2OF5 = Barcode.DisabledEnabled.Disabled
        Me.Barcode1.DecoderParameters.D2OF5Params.Redundancy = True
        Me.Barcode1.DecoderParameters.EAN13 = Barcode.DisabledEnabled.Enabled
        Me.Barcode1.DecoderParameters.EAN8 = Barcode.DisabledEnabled.Enabled
        Me.Barcode1.DecoderParameters.EAN8Params.ConvertToEAN13 = False
        Me.Barcode1.DecoderParameters.I2OF5 = Barcode.DisabledEnabled.Enabled
        Me.Barcode1.DecoderParameters.I2OF5Params.CheckDigitScheme = Symbol.Barcode.I2OF5.CheckDigitSchemes.NO
        Me.Barcode1.DecoderParameters.I2OF5Params.ConvertToEAN13 = False
        Me.Barcode1.DecoderParameters.I2OF5Params.Redundancy = True
        Me.Barcode1.DecoderParameters.I2OF5Params.ReportCheckDigit = False
        Me.Barcode1.DecoderParameters.KOREAN_3OF5 = Barcode.DisabledEnabled.Enabled
        Me.Barcode1.DecoderParameters.MSI = Barcode.DisabledEnabled.Enabled
        Me.Barcode1.DecoderParameters.MSIParams.CheckDigitCount = Symbol.Barcode.MSI.CheckDigitCounts.ONE
        Me.Barcode1.DecoderParameters.MSIParams.CheckDigitScheme = CType(0, Symbol.Barcode.MSI.CheckDigitSchemes)
        Me.Barcode1.DecoderParameters.MSIParams.Redundancy = True
        Me.Barcode1.DecoderParameters.MSIParams.ReportCheckDigit = False
        Me.Barcode1.DecoderParameters.UPCA = Barcode.DisabledEnabled.Enabled
        Me.Barcode1.DecoderParameters.UPCAParams.Preamble = Symbol.Barcode.UPC.Preambles.SYS_CHAR
        Me.Barcode1.DecoderParameters.UPCAParams.ReportCheckDigit = True
        Me.Barcode1.DecoderParameters.UPCE0 = Barcode.DisabledEnabled.Enabled
        Me.Barcode1.DecoderParameters.UPCE0Params.ConvertToUPCA = False
        Me.Barcode1.DecoderParameters.UPCE0Params.Preamble = Symbol.Barcode.UPC.Preambles.NONE
        Me.Barcode1.DecoderParameters.UPCE0Params.ReportCheckDigit = False
        Me.Barcode1.DeviceName = Nothing
        Me.Barcode1.EnableScanner = False
        Me.Barcode1.ReaderParameters.ReaderSpecific.ContactSpecific.InitialScanTime = -1
        Me.Barcode1.ReaderParameters.ReaderSpecific.ContactSpecific.PulseDelay = -1
        Me.Barcode1.ReaderParameters.ReaderSpecific.ContactSpecific.QuietZoneRatio = -1
        Me.Barcode1.ReaderParameters.ReaderSpecific.ImagerSpecific.AimDuration = -1
        Me.Barcode1.ReaderParameters.ReaderSpecific.ImagerSpecific.AimMode = CType(255, Barcode.AIM_MODE)
        Me.Barcode1.ReaderParameters.ReaderSpecific.ImagerSpecific.AimType = CType(255, Barcode.AIM_TYPE)
        Me.Barcode1.ReaderParameters.ReaderSpecific.ImagerSpecific.BeamTimer = -1
        Me.Barcode1.ReaderParameters.ReaderSpecific.ImagerSpecific.DPMMode = CType(255, Barcode.DPM_MODE)
        Me.Barcode1.ReaderParameters.ReaderSpecific.ImagerSpecific.FocusMode = CType(255, Barcode.FOCUS_MODE)
        Me.Barcode1.ReaderParameters.ReaderSpecific.ImagerSpecific.FocusPosition = CType(255, Barcode.FOCUS_POSITION)
        Me.Barcode1.ReaderParameters.ReaderSpecific.ImagerSpecific.IlluminationMode = CType(255, Barcode.ILLUMINATION_MODE)
        Me.Barcode1.ReaderParameters.ReaderSpecific.ImagerSpecific.ImageCaptureTimeout = -1
        Me.Barcode1.ReaderParameters.ReaderSpecific.ImagerSpecific.ImageCompressionTimeout = -1
        Me.Barcode1.ReaderParameters.ReaderSpecific.ImagerSpecific.Inverse1DMode = CType(255, Barcode.INVERSE1D_MODE)
        Me.Barcode1.ReaderParameters.ReaderSpecific.ImagerSpecific.LinearSecurityLevel = CType(255, Barcode.LINEAR_SECURITY_LEVEL)
        Me.Barcode1.ReaderParameters.ReaderSpecific.ImagerSpecific.PicklistMode = Barcode.DisabledEnabled.[Default]
        Me.Barcode1.ReaderParameters.ReaderSpecific.ImagerSpecific.PicklistModeEx = CType(255, Barcode.PICKLIST_MODE)
        Me.Barcode1.ReaderParameters.ReaderSpecific.ImagerSpecific.PointerTimer = -1
        Me.Barcode1.ReaderParameters.ReaderSpecific.ImagerSpecific.PoorQuality1DMode = Barcode.DisabledEnabled.[Default]
        Me.Barcode1.ReaderParameters.ReaderSpecific.ImagerSpecific.VFFeedback = CType(255, Barcode.VIEWFINDER_FEEDBACK)
        Me.Barcode1.ReaderParameters.ReaderSpecific.ImagerSpecific.VFFeedbackTime = -1
        Me.Barcode1.ReaderParameters.ReaderSpecific.ImagerSpecific.VFMode = CType(255, Barcode.VIEWFINDER_MODE)
        Me.Barcode1.ReaderParameters.ReaderSpecific.ImagerSpecific.VFPosition.Bottom = 0
        Me.Barcode1.ReaderParameters.ReaderSpecific.ImagerSpecific.VFPosition.Left = 0
        Me.Barcode1.ReaderParameters.ReaderSpecific.ImagerSpecific.VFPosition.Right = 0
        Me.Barcode1.ReaderParameters.ReaderSpecific.ImagerSpecific.VFPosition.Top = 0
        Me.Barcode1.ReaderParameters.ReaderSpecific.LaserSpecific.AimDuration = -1
        Me.Barcode1.ReaderParameters.ReaderSpecific.LaserSpecific.AimMode = CType(255, Barcode.AIM_MODE)
        Me.Barcode1.ReaderParameters.ReaderSpecific.LaserSpecific.AimType = CType(255, Barcode.AIM_TYPE)
        Me.Barcode1.ReaderParameters.ReaderSpecific.LaserSpecific.BeamTimer = -1
        Me.Barcode1.ReaderParameters.ReaderSpecific.LaserSpecific.BidirRedundancy = Barcode.DisabledEnabled.[Default]
        Me.Barcode1.ReaderParameters.ReaderSpecific.LaserSpecific.ControlScanLed = Barcode.DisabledEnabled.[Default]
        Me.Barcode1.ReaderParameters.ReaderSpecific.LaserSpecific.DBPMode = CType(255, Barcode.DBP_MODE)
        Me.Barcode1.ReaderParameters.ReaderSpecific.LaserSpecific.KlasseEinsEnable = Barcode.DisabledEnabled.[Default]
        Me.Barcode1.ReaderParameters.ReaderSpecific.LaserSpecific.LinearSecurityLevel = CType(255, Barcode.LINEAR_SECURITY_LEVEL)
        Me.Barcode1.ReaderParameters.ReaderSpecific.LaserSpecific.NarrowBeam = Barcode.DisabledEnabled.[Default]
        Me.Barcode1.ReaderParameters.ReaderSpecific.LaserSpecific.PointerTimer = -1
        Me.Barcode1.ReaderParameters.ReaderSpecific.LaserSpecific.RasterHeight = -1
        Me.Barcode1.ReaderParameters.ReaderSpecific.LaserSpecific.RasterMode = CType(255, Barcode.RASTER_MODE)
        Me.Barcode1.ReaderParameters.ReaderSpecific.LaserSpecific.ScanLedLogicLevel = Barcode.DisabledEnabled.[Default]
        Me.Barcode1.ScanParameters.BeepFrequency = 2670
        Me.Barcode1.ScanParameters.BeepTime = 200
        Me.Barcode1.ScanParameters.CodeIdType = CType(0, Barcode.CodeIdTypes)
        Me.Barcode1.ScanParameters.LedTime = 3000
        Me.Barcode1.ScanParameters.ScanType = CType(0, Barcode.ScanTypes)
        Me.Barcode1.ScanParameters.WaveFile = ""
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(318, 265)
        Me.Controls.Add(Me.TbxScanData)
        Me.Controls.Add(Me.LblCount)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.BtnSave)
        Me.Controls.Add(Me.BtnDel)
        Me.Controls.Add(Me.BtnClear)
        Me.Controls.Add(Me.LblUserID)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.DataGrid1)
        Me.Name = "Form1"
        Me.Text = "Person Stuff Checking"
        Me.ResumeLayout(False)

    End Sub

#End Region

    Friend WithEvents DataGrid1 As System.Windows.Forms.DataGrid
    Friend WithEvents LblCount As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents BtnSave As System.Windows.Forms.Button
    Friend WithEvents BtnClear As System.Windows.Forms.Button
    Friend WithEvents LblUserID As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents DataGridTableStyle1 As System.Windows.Forms.DataGridTableStyle
    Friend WithEvents DataGridTextBoxColumn1 As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents DataGridTextBoxColumn2 As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents TbxScanData As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents BtnDel As System.Windows.Forms.Button
    Friend WithEvents Barcode1 As Barcode.Barcode

End Class

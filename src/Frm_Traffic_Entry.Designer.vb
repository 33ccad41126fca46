<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_Traffic_Entry
    Inherits Syncfusion.Windows.Forms.MetroForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_Traffic_Entry))
        Dim CaptionImage1 As Syncfusion.Windows.Forms.CaptionImage = New Syncfusion.Windows.Forms.CaptionImage()
        Me.GridGroupingControl1 = New Syncfusion.Windows.Forms.Grid.Grouping.GridGroupingControl()
        Me.ToolStripEx1 = New Syncfusion.Windows.Forms.Tools.ToolStripEx()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.TS_CBO_TERRITORY = New System.Windows.Forms.ToolStripComboBox()
        Me.ToolStripLabel2 = New System.Windows.Forms.ToolStripLabel()
        Me.TS_cbo_COUNTING_DAY = New System.Windows.Forms.ToolStripComboBox()
        Me.tsbTrafficToOUTL = New System.Windows.Forms.ToolStripButton()
        Me.tsbAssignTraffic = New System.Windows.Forms.ToolStripButton()
        Me.tsbCalcTraffic = New System.Windows.Forms.ToolStripButton()
        Me.tsbImportFromMarker = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripRadioButton2 = New Syncfusion.Windows.Forms.Tools.ToolStripRadioButton()
        Me.ToolStripRadioButton1 = New Syncfusion.Windows.Forms.Tools.ToolStripRadioButton()
        Me.tsbSettingsFlujos = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton()
        CType(Me.GridGroupingControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStripEx1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GridGroupingControl1
        '
        Me.GridGroupingControl1.AlphaBlendSelectionColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(94, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.GridGroupingControl1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right)), System.Windows.Forms.AnchorStyles)
        Me.GridGroupingControl1.BackColor = System.Drawing.SystemColors.Window
        Me.GridGroupingControl1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridGroupingControl1.GridOfficeScrollBars = CType(2, Syncfusion.Windows.Forms.OfficeScrollBars)
        Me.GridGroupingControl1.GridVisualStyles = CType(12, Syncfusion.Windows.Forms.GridVisualStyles)
        Me.GridGroupingControl1.Location = New System.Drawing.Point(0, 40)
        Me.GridGroupingControl1.Margin = New System.Windows.Forms.Padding(8, 7, 8, 7)
        Me.GridGroupingControl1.Name = "GridGroupingControl1"
        Me.GridGroupingControl1.ShowCurrentCellBorderBehavior = CType(4, Syncfusion.Windows.Forms.Grid.GridShowCurrentCellBorder)
        Me.GridGroupingControl1.ShowGroupDropArea = True
        Me.GridGroupingControl1.Size = New System.Drawing.Size(1673, 1024)
        Me.GridGroupingControl1.TabIndex = 0
        Me.GridGroupingControl1.TableDescriptor.AllowNew = False
        Me.GridGroupingControl1.TableDescriptor.TableOptions.ColumnHeaderRowHeight = 25
        Me.GridGroupingControl1.TableDescriptor.TableOptions.RecordRowHeight = 25
        Me.GridGroupingControl1.TableOptions.SelectionBackColor = System.Drawing.SystemColors.Highlight
        Me.GridGroupingControl1.TableOptions.SelectionTextColor = System.Drawing.SystemColors.HighlightText
        Me.GridGroupingControl1.Text = "GridGroupingControl1"
        Me.GridGroupingControl1.UseRightToLeftCompatibleTextBox = True
        Me.GridGroupingControl1.VersionInfo = "13.2400.0.29"
        '
        'ToolStripEx1
        '
        Me.ToolStripEx1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.ToolStripEx1.Image = Nothing
        Me.ToolStripEx1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel1, Me.TS_CBO_TERRITORY, Me.ToolStripLabel2, Me.TS_cbo_COUNTING_DAY, Me.tsbTrafficToOUTL, Me.tsbAssignTraffic, Me.tsbCalcTraffic, Me.tsbImportFromMarker, Me.ToolStripButton2, Me.ToolStripRadioButton2, Me.ToolStripRadioButton1, Me.tsbSettingsFlujos, Me.ToolStripButton3})
        Me.ToolStripEx1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStripEx1.Name = "ToolStripEx1"
        Me.ToolStripEx1.Size = New System.Drawing.Size(1673, 40)
        Me.ToolStripEx1.TabIndex = 1
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(56, 22)
        Me.ToolStripLabel1.Text = "Territory: "
        '
        'TS_CBO_TERRITORY
        '
        Me.TS_CBO_TERRITORY.Name = "TS_CBO_TERRITORY"
        Me.TS_CBO_TERRITORY.Size = New System.Drawing.Size(121, 25)
        '
        'ToolStripLabel2
        '
        Me.ToolStripLabel2.Name = "ToolStripLabel2"
        Me.ToolStripLabel2.Size = New System.Drawing.Size(86, 22)
        Me.ToolStripLabel2.Text = "Counting Day: "
        '
        'TS_cbo_COUNTING_DAY
        '
        Me.TS_cbo_COUNTING_DAY.Name = "TS_cbo_COUNTING_DAY"
        Me.TS_cbo_COUNTING_DAY.Size = New System.Drawing.Size(121, 25)
        '
        'tsbTrafficToOUTL
        '
        Me.tsbTrafficToOUTL.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.tsbTrafficToOUTL.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsbTrafficToOUTL.Image = CType(resources.GetObject("tsbTrafficToOUTL.Image"), System.Drawing.Image)
        Me.tsbTrafficToOUTL.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbTrafficToOUTL.Name = "tsbTrafficToOUTL"
        Me.tsbTrafficToOUTL.Size = New System.Drawing.Size(132, 22)
        Me.tsbTrafficToOUTL.Text = "Assign Marker to OUTL"
        '
        'tsbAssignTraffic
        '
        Me.tsbAssignTraffic.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.tsbAssignTraffic.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsbAssignTraffic.Image = CType(resources.GetObject("tsbAssignTraffic.Image"), System.Drawing.Image)
        Me.tsbAssignTraffic.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbAssignTraffic.Name = "tsbAssignTraffic"
        Me.tsbAssignTraffic.Size = New System.Drawing.Size(140, 22)
        Me.tsbAssignTraffic.Text = "Assign to Traffic Markers"
        '
        'tsbCalcTraffic
        '
        Me.tsbCalcTraffic.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.tsbCalcTraffic.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsbCalcTraffic.Image = CType(resources.GetObject("tsbCalcTraffic.Image"), System.Drawing.Image)
        Me.tsbCalcTraffic.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbCalcTraffic.Name = "tsbCalcTraffic"
        Me.tsbCalcTraffic.Size = New System.Drawing.Size(59, 22)
        Me.tsbCalcTraffic.Text = "Calc AVG"
        '
        'tsbImportFromMarker
        '
        Me.tsbImportFromMarker.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.tsbImportFromMarker.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsbImportFromMarker.Image = CType(resources.GetObject("tsbImportFromMarker.Image"), System.Drawing.Image)
        Me.tsbImportFromMarker.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbImportFromMarker.Name = "tsbImportFromMarker"
        Me.tsbImportFromMarker.Size = New System.Drawing.Size(116, 22)
        Me.tsbImportFromMarker.Text = "Import from Marker"
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton2.Image = My.Resources.Resources.refresh1
        Me.ToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton2.Text = "Load Form"
        '
        'ToolStripRadioButton2
        '
        Me.ToolStripRadioButton2.Checked = True
        Me.ToolStripRadioButton2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ToolStripRadioButton2.Name = "ToolStripRadioButton2"
        Me.ToolStripRadioButton2.Size = New System.Drawing.Size(79, 22)
        Me.ToolStripRadioButton2.Text = "Data Entry"
        '
        'ToolStripRadioButton1
        '
        Me.ToolStripRadioButton1.Name = "ToolStripRadioButton1"
        Me.ToolStripRadioButton1.Size = New System.Drawing.Size(90, 22)
        Me.ToolStripRadioButton1.Text = "Por Conteos"
        '
        'tsbSettingsFlujos
        '
        Me.tsbSettingsFlujos.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsbSettingsFlujos.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbSettingsFlujos.Name = "tsbSettingsFlujos"
        Me.tsbSettingsFlujos.Size = New System.Drawing.Size(87, 22)
        Me.tsbSettingsFlujos.Text = "Settings Flujos"
        Me.tsbSettingsFlujos.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        Me.tsbSettingsFlujos.ToolTipText = "Settings Flujos"
        '
        'ToolStripButton3
        '
        Me.ToolStripButton3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Size = New System.Drawing.Size(87, 22)
        Me.ToolStripButton3.Text = "Ejecutar Flujos"
        Me.ToolStripButton3.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        '
        'Frm_Traffic_Entry
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(15.0!, 29.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BorderColor = System.Drawing.Color.Olive
        Me.BorderThickness = 3
        Me.CaptionBarColor = System.Drawing.Color.FromArgb(CType(CType(5, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(63, Byte), Integer))
        Me.CaptionFont = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CaptionForeColor = System.Drawing.Color.Olive
        CaptionImage1.Image = My.Resources.Resources.DORVANEX
        CaptionImage1.Location = New System.Drawing.Point(0, 0)
        CaptionImage1.Name = "CaptionImage1"
        CaptionImage1.Size = New System.Drawing.Size(30, 30)
        Me.CaptionImages.Add(CaptionImage1)
        Me.ClientSize = New System.Drawing.Size(1673, 1064)
        Me.Controls.Add(Me.ToolStripEx1)
        Me.Controls.Add(Me.GridGroupingControl1)
        Me.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(8, 7, 8, 7)
        Me.MetroColor = System.Drawing.Color.FromArgb(CType(CType(5, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(63, Byte), Integer))
        Me.Name = "Frm_Traffic_Entry"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.WindowsDefaultBounds
        Me.Text = "Traffic Count Data Entry Form"
        CType(Me.GridGroupingControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStripEx1.ResumeLayout(False)
        Me.ToolStripEx1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents GridGroupingControl1 As Syncfusion.Windows.Forms.Grid.Grouping.GridGroupingControl
    Friend WithEvents ToolStripEx1 As Syncfusion.Windows.Forms.Tools.ToolStripEx
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents TS_CBO_TERRITORY As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents ToolStripLabel2 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents TS_cbo_COUNTING_DAY As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents tsbCalcTraffic As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripRadioButton2 As Syncfusion.Windows.Forms.Tools.ToolStripRadioButton
    Friend WithEvents ToolStripRadioButton1 As Syncfusion.Windows.Forms.Tools.ToolStripRadioButton
    Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbAssignTraffic As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbTrafficToOUTL As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbImportFromMarker As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbSettingsFlujos As System.Windows.Forms.ToolStripButton
End Class

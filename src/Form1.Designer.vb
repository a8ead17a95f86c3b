<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.PickBtn = New System.Windows.Forms.Button()
        Me.FlowLayoutPanel2 = New System.Windows.Forms.FlowLayoutPanel()
        Me.MainP = New System.Windows.Forms.TableLayoutPanel()
        Me.SettingsBtn = New System.Windows.Forms.Button()
        Me.ClearWptBtn = New System.Windows.Forms.Button()
        Me.MapsOption = New System.Windows.Forms.ComboBox()
        Me.Action = New System.Windows.Forms.ComboBox()
        Me.Notes = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.FlowLayoutPanel2.SuspendLayout()
        Me.MainP.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'PickBtn
        '
        Me.PickBtn.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.PickBtn.BackColor = System.Drawing.Color.LightSteelBlue
        Me.PickBtn.BackgroundImage = My.Resources.Resources._Select
        Me.PickBtn.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.PickBtn.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.PickBtn.FlatAppearance.BorderSize = 0
        Me.PickBtn.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.PickBtn.Location = New System.Drawing.Point(2, 2)
        Me.PickBtn.Margin = New System.Windows.Forms.Padding(2)
        Me.PickBtn.Name = "PickBtn"
        Me.PickBtn.Padding = New System.Windows.Forms.Padding(2)
        Me.PickBtn.Size = New System.Drawing.Size(56, 32)
        Me.PickBtn.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.PickBtn, "Pick the location to share")
        Me.PickBtn.UseVisualStyleBackColor = False
        '
        'FlowLayoutPanel2
        '
        Me.FlowLayoutPanel2.AutoSize = True
        Me.FlowLayoutPanel2.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.FlowLayoutPanel2.Controls.Add(Me.MainP)
        Me.FlowLayoutPanel2.Controls.Add(Me.MapsOption)
        Me.FlowLayoutPanel2.Controls.Add(Me.Action)
        Me.FlowLayoutPanel2.Controls.Add(Me.Notes)
        Me.FlowLayoutPanel2.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.FlowLayoutPanel2.Location = New System.Drawing.Point(0, 0)
        Me.FlowLayoutPanel2.Margin = New System.Windows.Forms.Padding(0)
        Me.FlowLayoutPanel2.Name = "FlowLayoutPanel2"
        Me.FlowLayoutPanel2.Size = New System.Drawing.Size(156, 118)
        Me.FlowLayoutPanel2.TabIndex = 2
        '
        'MainP
        '
        Me.MainP.AutoSize = True
        Me.MainP.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.MainP.ColumnCount = 3
        Me.MainP.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 60.0!))
        Me.MainP.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 60.0!))
        Me.MainP.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.MainP.Controls.Add(Me.SettingsBtn, 2, 0)
        Me.MainP.Controls.Add(Me.ClearWptBtn, 1, 0)
        Me.MainP.Controls.Add(Me.PickBtn, 0, 0)
        Me.MainP.Location = New System.Drawing.Point(3, 3)
        Me.MainP.Name = "MainP"
        Me.MainP.RowCount = 1
        Me.MainP.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 36.0!))
        Me.MainP.Size = New System.Drawing.Size(150, 36)
        Me.MainP.TabIndex = 3
        '
        'SettingsBtn
        '
        Me.SettingsBtn.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.SettingsBtn.BackColor = System.Drawing.Color.LightSteelBlue
        Me.SettingsBtn.BackgroundImage = My.Resources.Resources.Settings
        Me.SettingsBtn.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.SettingsBtn.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.SettingsBtn.FlatAppearance.BorderSize = 0
        Me.SettingsBtn.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.SettingsBtn.Location = New System.Drawing.Point(122, 2)
        Me.SettingsBtn.Margin = New System.Windows.Forms.Padding(2)
        Me.SettingsBtn.Name = "SettingsBtn"
        Me.SettingsBtn.Padding = New System.Windows.Forms.Padding(2)
        Me.SettingsBtn.Size = New System.Drawing.Size(26, 32)
        Me.SettingsBtn.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.SettingsBtn, "Open / Close Settings")
        Me.SettingsBtn.UseVisualStyleBackColor = False
        '
        'ClearWptBtn
        '
        Me.ClearWptBtn.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.ClearWptBtn.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ClearWptBtn.BackgroundImage = My.Resources.Resources.hwz4
        Me.ClearWptBtn.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ClearWptBtn.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ClearWptBtn.FlatAppearance.BorderSize = 0
        Me.ClearWptBtn.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ClearWptBtn.Location = New System.Drawing.Point(62, 2)
        Me.ClearWptBtn.Margin = New System.Windows.Forms.Padding(2)
        Me.ClearWptBtn.Name = "ClearWptBtn"
        Me.ClearWptBtn.Padding = New System.Windows.Forms.Padding(2)
        Me.ClearWptBtn.Size = New System.Drawing.Size(56, 32)
        Me.ClearWptBtn.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.ClearWptBtn, "Clear Map Link waypoints")
        Me.ClearWptBtn.UseVisualStyleBackColor = False
        '
        'MapsOption
        '
        Me.MapsOption.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MapsOption.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "MapsOption", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.MapsOption.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MapsOption.FormattingEnabled = True
        Me.MapsOption.Items.AddRange(New Object() {"Google Maps", "Apple Maps"})
        Me.MapsOption.Location = New System.Drawing.Point(3, 45)
        Me.MapsOption.Name = "MapsOption"
        Me.MapsOption.Size = New System.Drawing.Size(150, 21)
        Me.MapsOption.TabIndex = 0
        Me.MapsOption.Text = My.MySettings.Default.MapsOption
        Me.ToolTip1.SetToolTip(Me.MapsOption, "Select between Google Maps or Apple Maps for the links.")
        Me.MapsOption.Visible = False
        '
        'Action
        '
        Me.Action.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Action.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "Action", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Action.FormattingEnabled = True
        Me.Action.Items.AddRange(New Object() {"Copy Link and open map", "Copy Link only"})
        Me.Action.Location = New System.Drawing.Point(3, 72)
        Me.Action.Name = "Action"
        Me.Action.Size = New System.Drawing.Size(150, 21)
        Me.Action.TabIndex = 4
        Me.Action.Text = My.MySettings.Default.Action
        Me.ToolTip1.SetToolTip(Me.Action, "Copy the map link to the clip board for pasting into messaging apps etc." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Optionaly, open the map link in a local browser automatically" & _
        " for turn by turn navigation.")
        Me.Action.Visible = False
        '
        'Notes
        '
        Me.Notes.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Notes.AutoSize = True
        Me.Notes.BackColor = System.Drawing.Color.Gainsboro
        Me.Notes.Location = New System.Drawing.Point(2, 98)
        Me.Notes.Margin = New System.Windows.Forms.Padding(2)
        Me.Notes.MinimumSize = New System.Drawing.Size(120, 18)
        Me.Notes.Name = "Notes"
        Me.Notes.Size = New System.Drawing.Size(152, 18)
        Me.Notes.TabIndex = 2
        Me.Notes.Text = "Version"
        Me.Notes.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(113, 26)
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(112, 22)
        Me.ToolStripMenuItem1.Text = "Readme"
        '
        'Form1
        '
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.ClientSize = New System.Drawing.Size(507, 418)
        Me.ContextMenuStrip = Me.ContextMenuStrip1
        Me.Controls.Add(Me.FlowLayoutPanel2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form1"
        Me.Text = "Map Link"
        Me.FlowLayoutPanel2.ResumeLayout(False)
        Me.FlowLayoutPanel2.PerformLayout()
        Me.MainP.ResumeLayout(False)
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Alt_disp As System.Windows.Forms.Label
    Friend WithEvents Dir_disp As System.Windows.Forms.Label
    Friend WithEvents SPD_disp As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents secFilter As System.Windows.Forms.TextBox
    Friend WithEvents DGV1 As System.Windows.Forms.DataGridView
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents FindBtn As System.Windows.Forms.Button
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Back2 As System.Windows.Forms.Button
    Friend WithEvents Back1 As System.Windows.Forms.Button
    Friend WithEvents Fwd1 As System.Windows.Forms.Button
    Friend WithEvents fwd2 As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Max_alt As System.Windows.Forms.Label
    Friend WithEvents min_alt As System.Windows.Forms.Label
    Friend WithEvents trkWidth As System.Windows.Forms.TrackBar
    Friend WithEvents TableLayoutPanel4 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents trackWidthDisplay As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents NumberColours As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents settingsButton As System.Windows.Forms.Button
    Friend WithEvents SettingsBox As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents VersionLBL As System.Windows.Forms.Label
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents minAlt As System.Windows.Forms.NumericUpDown
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents maxAlt As System.Windows.Forms.NumericUpDown
    Friend WithEvents SimpleButton As System.Windows.Forms.Button
    Friend WithEvents TRC As System.Windows.Forms.Label
    Friend WithEvents GetfromOT_BTN As System.Windows.Forms.Button
    Friend WithEvents warninglbl As System.Windows.Forms.Label
    Friend WithEvents FlowLayoutPanel1 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents PointcontLBL As System.Windows.Forms.Label
    Friend WithEvents PickBtn As System.Windows.Forms.Button
    Friend WithEvents FlowLayoutPanel2 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Notes As System.Windows.Forms.Label
    Friend WithEvents MainP As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents ClearWptBtn As System.Windows.Forms.Button
    Friend WithEvents SettingsBtn As System.Windows.Forms.Button
    Friend WithEvents MapsOption As System.Windows.Forms.ComboBox
    Friend WithEvents Action As System.Windows.Forms.ComboBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem

End Class

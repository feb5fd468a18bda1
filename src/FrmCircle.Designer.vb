Partial Class FrmCircle
#Region "Windows Form Designer generated code "
    Public Sub New()
        MyBase.New()
        If m_vb6FormDefInstance Is Nothing Then
            If m_InitializingDefInstance Then
                m_vb6FormDefInstance = Me
            Else
                Try
                    'For the start-up form, the first instance created is the default instance.
                    If System.Reflection.Assembly.GetExecutingAssembly.EntryPoint.DeclaringType Is Me.GetType Then
                        m_vb6FormDefInstance = Me
                    End If
                Catch
                End Try
            End If
        End If
        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub
    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents PicMotorConfig As System.Windows.Forms.PictureBox
    Public WithEvents CmdExampleRun As System.Windows.Forms.Button
    Public WithEvents TxtCommandsSent As System.Windows.Forms.TextBox
    Public WithEvents LblInstructions As System.Windows.Forms.Label
    Public WithEvents LblCommandsSent As System.Windows.Forms.Label
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(FrmCircle))
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
        '
        ToolTip1.Active = True
        PicMotorConfig = New System.Windows.Forms.PictureBox
        CmdExampleRun = New System.Windows.Forms.Button
        TxtCommandsSent = New System.Windows.Forms.TextBox
        LblInstructions = New System.Windows.Forms.Label
        LblCommandsSent = New System.Windows.Forms.Label
        Text = "Circle Example"
        ClientSize = New System.Drawing.Size(800, 664)
        Location = New System.Drawing.Point(4, 23)
        StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        BackColor = System.Drawing.SystemColors.Control
        FormBorderStyle = System.Windows.Forms.FormBorderStyle.Sizable
        ControlBox = True
        Enabled = True
        KeyPreview = False
        MaximizeBox = True
        MinimizeBox = True
        Cursor = System.Windows.Forms.Cursors.Default
        RightToLeft = System.Windows.Forms.RightToLeft.No
        ShowInTaskbar = True
        HelpButton = False
        WindowState = System.Windows.Forms.FormWindowState.Normal
        Name = "FrmCircle"
        PicMotorConfig.Size = New System.Drawing.Size(401, 601)
        PicMotorConfig.Location = New System.Drawing.Point(8, 64)
        PicMotorConfig.Image = CType(resources.GetObject("PicMotorConfig.Image"), System.Drawing.Image)
        PicMotorConfig.TabIndex = 3
        PicMotorConfig.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        PicMotorConfig.Dock = System.Windows.Forms.DockStyle.None
        PicMotorConfig.BackColor = System.Drawing.SystemColors.Control
        PicMotorConfig.CausesValidation = True
        PicMotorConfig.Enabled = True
        PicMotorConfig.ForeColor = System.Drawing.SystemColors.ControlText
        PicMotorConfig.Cursor = System.Windows.Forms.Cursors.Default
        PicMotorConfig.RightToLeft = System.Windows.Forms.RightToLeft.No
        PicMotorConfig.TabStop = True
        PicMotorConfig.Visible = True
        PicMotorConfig.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
        PicMotorConfig.BorderStyle = System.Windows.Forms.BorderStyle.None
        PicMotorConfig.Name = "PicMotorConfig"
        CmdExampleRun.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        CmdExampleRun.Text = "Run Example"
        CmdExampleRun.Size = New System.Drawing.Size(105, 33)
        CmdExampleRun.Location = New System.Drawing.Point(544, 0)
        CmdExampleRun.TabIndex = 1
        CmdExampleRun.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CmdExampleRun.BackColor = System.Drawing.SystemColors.Control
        CmdExampleRun.CausesValidation = True
        CmdExampleRun.Enabled = True
        CmdExampleRun.ForeColor = System.Drawing.SystemColors.ControlText
        CmdExampleRun.Cursor = System.Windows.Forms.Cursors.Default
        CmdExampleRun.RightToLeft = System.Windows.Forms.RightToLeft.No
        CmdExampleRun.TabStop = True
        CmdExampleRun.Name = "CmdExampleRun"
        TxtCommandsSent.AutoSize = False
        TxtCommandsSent.Size = New System.Drawing.Size(369, 577)
        TxtCommandsSent.Location = New System.Drawing.Point(424, 80)
        TxtCommandsSent.Multiline = True
        TxtCommandsSent.ScrollBars = System.Windows.Forms.ScrollBars.Both
        TxtCommandsSent.WordWrap = False
        TxtCommandsSent.TabIndex = 0
        TxtCommandsSent.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TxtCommandsSent.AcceptsReturn = True
        TxtCommandsSent.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        TxtCommandsSent.BackColor = System.Drawing.SystemColors.Window
        TxtCommandsSent.CausesValidation = True
        TxtCommandsSent.Enabled = True
        TxtCommandsSent.ForeColor = System.Drawing.SystemColors.WindowText
        TxtCommandsSent.HideSelection = True
        TxtCommandsSent.ReadOnly = False
        TxtCommandsSent.MaxLength = 0
        TxtCommandsSent.Cursor = System.Windows.Forms.Cursors.IBeam
        TxtCommandsSent.RightToLeft = System.Windows.Forms.RightToLeft.No
        TxtCommandsSent.TabStop = True
        TxtCommandsSent.Visible = True
        TxtCommandsSent.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        TxtCommandsSent.Name = "TxtCommandsSent"
        LblInstructions.Text = "Label1"
        LblInstructions.Size = New System.Drawing.Size(393, 57)
        LblInstructions.Location = New System.Drawing.Point(8, 0)
        LblInstructions.TabIndex = 4
        LblInstructions.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LblInstructions.TextAlign = System.Drawing.ContentAlignment.TopLeft
        LblInstructions.BackColor = System.Drawing.SystemColors.Control
        LblInstructions.Enabled = True
        LblInstructions.ForeColor = System.Drawing.SystemColors.ControlText
        LblInstructions.Cursor = System.Windows.Forms.Cursors.Default
        LblInstructions.RightToLeft = System.Windows.Forms.RightToLeft.No
        LblInstructions.UseMnemonic = True
        LblInstructions.Visible = True
        LblInstructions.AutoSize = False
        LblInstructions.BorderStyle = System.Windows.Forms.BorderStyle.None
        LblInstructions.Name = "LblInstructions"
        LblCommandsSent.Text = "Commands Sent to VXM"
        LblCommandsSent.Size = New System.Drawing.Size(137, 17)
        LblCommandsSent.Location = New System.Drawing.Point(424, 64)
        LblCommandsSent.TabIndex = 2
        LblCommandsSent.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LblCommandsSent.TextAlign = System.Drawing.ContentAlignment.TopLeft
        LblCommandsSent.BackColor = System.Drawing.SystemColors.Control
        LblCommandsSent.Enabled = True
        LblCommandsSent.ForeColor = System.Drawing.SystemColors.ControlText
        LblCommandsSent.Cursor = System.Windows.Forms.Cursors.Default
        LblCommandsSent.RightToLeft = System.Windows.Forms.RightToLeft.No
        LblCommandsSent.UseMnemonic = True
        LblCommandsSent.Visible = True
        LblCommandsSent.AutoSize = False
        LblCommandsSent.BorderStyle = System.Windows.Forms.BorderStyle.None
        LblCommandsSent.Name = "LblCommandsSent"
        Me.Controls.Add(PicMotorConfig)
        Me.Controls.Add(CmdExampleRun)
        Me.Controls.Add(TxtCommandsSent)
        Me.Controls.Add(LblInstructions)
        Me.Controls.Add(LblCommandsSent)
    End Sub
#End Region
End Class

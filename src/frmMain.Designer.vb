<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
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
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.mnuCreateShortcut = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuStorageFolder = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuGameSetup = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuLookFor = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPastResults = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAgreement = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnStart = New System.Windows.Forms.Button()
        Me.pnlPlay = New System.Windows.Forms.Panel()
        Me.tmrGame = New System.Windows.Forms.Timer(Me.components)
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuCreateShortcut, Me.mnuStorageFolder, Me.mnuGameSetup, Me.mnuLookFor, Me.mnuPastResults, Me.mnuAgreement})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(800, 24)
        Me.MenuStrip1.TabIndex = 0
        '
        'mnuCreateShortcut
        '
        Me.mnuCreateShortcut.Name = "mnuCreateShortcut"
        Me.mnuCreateShortcut.Text = "Create Desktop Shortcut"
        '
        'mnuStorageFolder
        '
        Me.mnuStorageFolder.Name = "mnuStorageFolder"
        Me.mnuStorageFolder.Text = "Storage Folder"
        '
        'mnuGameSetup
        '
        Me.mnuGameSetup.Name = "mnuGameSetup"
        Me.mnuGameSetup.Text = "Game Setup"
        '
        'mnuLookFor
        '
        Me.mnuLookFor.Name = "mnuLookFor"
        Me.mnuLookFor.Text = "Look For"
        '
        'mnuPastResults
        '
        Me.mnuPastResults.Name = "mnuPastResults"
        Me.mnuPastResults.Text = "Past Results"
        '
        'mnuAgreement
        '
        Me.mnuAgreement.Name = "mnuAgreement"
        Me.mnuAgreement.Text = "Licence Agreement"
        '
        'btnStart
        '
        Me.btnStart.Location = New System.Drawing.Point(12, 32)
        Me.btnStart.Name = "btnStart"
        Me.btnStart.Size = New System.Drawing.Size(75, 23)
        Me.btnStart.TabIndex = 1
        Me.btnStart.Text = "Start"
        Me.btnStart.UseVisualStyleBackColor = True
        '
        'pnlPlay
        '
        Me.pnlPlay.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlPlay.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlPlay.Location = New System.Drawing.Point(12, 62)
        Me.pnlPlay.Name = "pnlPlay"
        Me.pnlPlay.Size = New System.Drawing.Size(776, 526)
        Me.pnlPlay.TabIndex = 2
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(800, 600)
        Me.Controls.Add(Me.pnlPlay)
        Me.Controls.Add(Me.btnStart)
        Me.Controls.Add(Me.MenuStrip1)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "frmMain"
        Me.Text = "SimpleGame4"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents MenuStrip1 As MenuStrip
    Friend WithEvents mnuCreateShortcut As ToolStripMenuItem
    Friend WithEvents mnuStorageFolder As ToolStripMenuItem
    Friend WithEvents mnuGameSetup As ToolStripMenuItem
    Friend WithEvents mnuLookFor As ToolStripMenuItem
    Friend WithEvents mnuPastResults As ToolStripMenuItem
    Friend WithEvents mnuAgreement As ToolStripMenuItem
    Friend WithEvents btnStart As Button
    Friend WithEvents pnlPlay As Panel
    Friend WithEvents tmrGame As Timer
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.lblLine = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblState = New System.Windows.Forms.ToolStripStatusLabel()
        Me.barExit = New System.Windows.Forms.ToolStripButton()
        Me.lblCol = New System.Windows.Forms.ToolStripStatusLabel()
        Me.dlgOpen = New System.Windows.Forms.OpenFileDialog()
        Me.txtMain = New System.Windows.Forms.RichTextBox()
        Me.lblSel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.barCopy = New System.Windows.Forms.ToolStripButton()
        Me.barMain = New System.Windows.Forms.ToolStrip()
        Me.barOpen = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.barZoomIn = New System.Windows.Forms.ToolStripButton()
        Me.barZoomOut = New System.Windows.Forms.ToolStripButton()
        Me.staMain = New System.Windows.Forms.StatusStrip()
        Me.barMain.SuspendLayout()
        Me.staMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblLine
        '
        Me.lblLine.Name = "lblLine"
        Me.lblLine.Size = New System.Drawing.Size(42, 17)
        Me.lblLine.Text = "Zeile: 1"
        '
        'lblState
        '
        Me.lblState.Image = CType(resources.GetObject("lblState.Image"), System.Drawing.Image)
        Me.lblState.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.lblState.Name = "lblState"
        Me.lblState.Size = New System.Drawing.Size(86, 17)
        Me.lblState.Text = "Aktion: Keine"
        Me.lblState.Visible = False
        '
        'barExit
        '
        Me.barExit.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.barExit.Image = CType(resources.GetObject("barExit.Image"), System.Drawing.Image)
        Me.barExit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.barExit.Name = "barExit"
        Me.barExit.Size = New System.Drawing.Size(23, 22)
        Me.barExit.Text = "Beenden"
        '
        'lblCol
        '
        Me.lblCol.Name = "lblCol"
        Me.lblCol.Size = New System.Drawing.Size(50, 17)
        Me.lblCol.Text = "Spalte: 1"
        '
        'dlgOpen
        '
        Me.dlgOpen.Filter = "C# Codedatei (*.cs) | *.cs"
        '
        'txtMain
        '
        Me.txtMain.DetectUrls = False
        Me.txtMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtMain.Font = New System.Drawing.Font("Lucida Console", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMain.Location = New System.Drawing.Point(0, 25)
        Me.txtMain.Name = "txtMain"
        Me.txtMain.ReadOnly = True
        Me.txtMain.Size = New System.Drawing.Size(666, 426)
        Me.txtMain.TabIndex = 11
        Me.txtMain.Text = ""
        '
        'lblSel
        '
        Me.lblSel.Name = "lblSel"
        Me.lblSel.Size = New System.Drawing.Size(65, 17)
        Me.lblSel.Text = "Selektiert: 0"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'barCopy
        '
        Me.barCopy.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.barCopy.Image = CType(resources.GetObject("barCopy.Image"), System.Drawing.Image)
        Me.barCopy.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.barCopy.Name = "barCopy"
        Me.barCopy.Size = New System.Drawing.Size(23, 22)
        Me.barCopy.Text = "Kopieren"
        '
        'barMain
        '
        Me.barMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.barOpen, Me.ToolStripSeparator1, Me.barCopy, Me.ToolStripSeparator3, Me.barZoomIn, Me.barZoomOut, Me.ToolStripSeparator2, Me.barExit})
        Me.barMain.Location = New System.Drawing.Point(0, 0)
        Me.barMain.Name = "barMain"
        Me.barMain.Size = New System.Drawing.Size(666, 25)
        Me.barMain.TabIndex = 9
        Me.barMain.Text = "ToolStrip1"
        '
        'barOpen
        '
        Me.barOpen.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.barOpen.Image = CType(resources.GetObject("barOpen.Image"), System.Drawing.Image)
        Me.barOpen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.barOpen.Name = "barOpen"
        Me.barOpen.Size = New System.Drawing.Size(23, 22)
        Me.barOpen.Text = "Datei öffnen"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'barZoomIn
        '
        Me.barZoomIn.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.barZoomIn.Image = CType(resources.GetObject("barZoomIn.Image"), System.Drawing.Image)
        Me.barZoomIn.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.barZoomIn.Name = "barZoomIn"
        Me.barZoomIn.Size = New System.Drawing.Size(23, 22)
        Me.barZoomIn.Text = "Zoom +"
        '
        'barZoomOut
        '
        Me.barZoomOut.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.barZoomOut.Image = CType(resources.GetObject("barZoomOut.Image"), System.Drawing.Image)
        Me.barZoomOut.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.barZoomOut.Name = "barZoomOut"
        Me.barZoomOut.Size = New System.Drawing.Size(23, 22)
        Me.barZoomOut.Text = "Zoom -"
        '
        'staMain
        '
        Me.staMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblState, Me.lblLine, Me.lblCol, Me.lblSel})
        Me.staMain.Location = New System.Drawing.Point(0, 451)
        Me.staMain.Name = "staMain"
        Me.staMain.Size = New System.Drawing.Size(666, 22)
        Me.staMain.TabIndex = 10
        Me.staMain.Text = "StatusStrip1"
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(666, 473)
        Me.Controls.Add(Me.txtMain)
        Me.Controls.Add(Me.barMain)
        Me.Controls.Add(Me.staMain)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmMain"
        Me.Text = "C Sharp CodeView"
        Me.barMain.ResumeLayout(False)
        Me.barMain.PerformLayout()
        Me.staMain.ResumeLayout(False)
        Me.staMain.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblLine As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents lblState As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents barExit As System.Windows.Forms.ToolStripButton
    Friend WithEvents lblCol As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents dlgOpen As System.Windows.Forms.OpenFileDialog
    Friend WithEvents txtMain As System.Windows.Forms.RichTextBox
    Friend WithEvents lblSel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents barCopy As System.Windows.Forms.ToolStripButton
    Friend WithEvents barMain As System.Windows.Forms.ToolStrip
    Friend WithEvents barOpen As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents barZoomIn As System.Windows.Forms.ToolStripButton
    Friend WithEvents barZoomOut As System.Windows.Forms.ToolStripButton
    Friend WithEvents staMain As System.Windows.Forms.StatusStrip

End Class

Namespace Project
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlProject
    Inherits System.Windows.Forms.UserControl

    'Contrôle remplaçant la méthode Dispose pour nettoyer la liste des composants.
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

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctlProject))
        Me.tlsProject = New System.Windows.Forms.ToolStrip()
        Me.tsbNewProject = New System.Windows.Forms.ToolStripButton()
        Me.tsbUpdate = New System.Windows.Forms.ToolStripButton()
        Me.tsbRetrieve = New System.Windows.Forms.ToolStripButton()
        Me.tsbDelete = New System.Windows.Forms.ToolStripButton()
        Me.tlsProject.SuspendLayout()
        Me.SuspendLayout()
        '
        'tlsProject
        '
        Me.tlsProject.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbNewProject, Me.tsbUpdate, Me.tsbRetrieve, Me.tsbDelete})
        Me.tlsProject.Location = New System.Drawing.Point(0, 0)
        Me.tlsProject.Name = "tlsProject"
        Me.tlsProject.Size = New System.Drawing.Size(150, 25)
        Me.tlsProject.TabIndex = 0
        Me.tlsProject.Text = "ToolStrip1"
        '
        'tsbNewProject
        '
        Me.tsbNewProject.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbNewProject.Image = CType(resources.GetObject("tsbNewProject.Image"), System.Drawing.Image)
        Me.tsbNewProject.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbNewProject.Name = "tsbNewProject"
        Me.tsbNewProject.Size = New System.Drawing.Size(23, 22)
        Me.tsbNewProject.Text = "Create New Project"
        '
        'tsbUpdate
        '
        Me.tsbUpdate.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbUpdate.Image = CType(resources.GetObject("tsbUpdate.Image"), System.Drawing.Image)
        Me.tsbUpdate.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbUpdate.Name = "tsbUpdate"
        Me.tsbUpdate.Size = New System.Drawing.Size(23, 22)
        Me.tsbUpdate.Text = "Update Project Info"
        '
        'tsbRetrieve
        '
        Me.tsbRetrieve.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbRetrieve.Image = CType(resources.GetObject("tsbRetrieve.Image"), System.Drawing.Image)
        Me.tsbRetrieve.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbRetrieve.Name = "tsbRetrieve"
        Me.tsbRetrieve.Size = New System.Drawing.Size(23, 22)
        Me.tsbRetrieve.Text = "Retrieve Project"
        '
        'tsbDelete
        '
        Me.tsbDelete.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbDelete.Image = CType(resources.GetObject("tsbDelete.Image"), System.Drawing.Image)
        Me.tsbDelete.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbDelete.Name = "tsbDelete"
        Me.tsbDelete.Size = New System.Drawing.Size(23, 22)
        Me.tsbDelete.Text = "Delete Project"
        '
        'ctlProject
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.tlsProject)
        Me.Name = "ctlProject"
        Me.Size = New System.Drawing.Size(150, 27)
        Me.tlsProject.ResumeLayout(False)
        Me.tlsProject.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tlsProject As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbNewProject As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbUpdate As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbRetrieve As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbDelete As System.Windows.Forms.ToolStripButton

End Class
End Namespace

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Version1
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        LabelName = New Label()
        LabelVersion = New Label()
        SuspendLayout()
        ' 
        ' LabelName
        ' 
        LabelName.AutoSize = True
        LabelName.Location = New Point(24, 24)
        LabelName.Name = "LabelName"
        ' 
        ' LabelVersion
        ' 
        LabelVersion.AutoSize = True
        LabelVersion.Location = New Point(24, 56)
        LabelVersion.Name = "LabelVersion"
        ' 
        ' Version1
        ' 
        ClientSize = New Size(280, 100)
        Controls.Add(LabelName)
        Controls.Add(LabelVersion)
        FormBorderStyle = FormBorderStyle.FixedDialog
        MaximizeBox = False
        MinimizeBox = False
        Name = "Version1"
        StartPosition = FormStartPosition.CenterParent
        Text = "Version No"
        ResumeLayout(False)
        PerformLayout()
    End Sub

    Friend WithEvents LabelName As Label
    Friend WithEvents LabelVersion As Label
End Class

Partial Class Form1
    Inherits System.Windows.Forms.Form

    Friend WithEvents Timer15ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Timer20ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Timer25ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Timer30ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Timer35ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Timer40ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Timer45ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Timer50ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Timer60ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Timer70ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Timer80ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Timer90ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Timer100ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents BackToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Back00ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Back01ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Back02ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Back03ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Back04ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents PlayerToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents JikiSuu0ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents JikiSuu1ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents JikiSuu2ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents JikiSuu3ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents JikiSuu4ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents JikiSuu5ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents JikiSuu6ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents JikiSuu7ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents JikiSuu8ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents JikiSuu9ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents JikiSuu10ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents JikiSuu50ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents JikiSuu100ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ShotToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ShotNo1ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ShotNo0ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ShotNo2ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ShotNo3ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ShotNo4ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ShotNo5ToolStripMenuItem As ToolStripMenuItem
End Class

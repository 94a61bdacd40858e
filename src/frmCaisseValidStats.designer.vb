<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCaisseValidStats
    Inherits Syvoza.slBaseGrid.frmBaseRech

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCaisseValidStats))
        Me.btValidStats = New System.Windows.Forms.Button()
        Me.ucDateSel = New Syvoza.slCommun.ucDateRange()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btExportComptable = New System.Windows.Forms.Button()
        Me.btCheckInfoCloture = New System.Windows.Forms.Button()
        Me.gbResult.SuspendLayout()
        CType(Me.fgResult, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.szDialog, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.szDialog.SuspendLayout()
        CType(Me.C1StatusBar1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'elemSel
        '
        resources.ApplyResources(Me.elemSel, "elemSel")
        '
        'lblNoResult
        '
        resources.ApplyResources(Me.lblNoResult, "lblNoResult")
        '
        'btSearch
        '
        resources.ApplyResources(Me.btSearch, "btSearch")
        '
        'gbResult
        '
        resources.ApplyResources(Me.gbResult, "gbResult")
        '
        'fgResult
        '
        Me.fgResult.Rows.Count = 3
        Me.fgResult.Rows.DefaultSize = 17
        resources.ApplyResources(Me.fgResult, "fgResult")
        Me.fgResult.StyleInfo = resources.GetString("fgResult.StyleInfo")
        Me.fgResult.Tree.Column = 0
        Me.fgResult.Tree.Style = C1.Win.C1FlexGrid.TreeStyleFlags.Symbols
        '
        'szDialog
        '
        Me.szDialog.AutoSizeMode = C1.Win.C1Sizer.AutoSizeEnum.None
        Me.szDialog.Controls.Add(Me.btCheckInfoCloture)
        Me.szDialog.Controls.Add(Me.btExportComptable)
        Me.szDialog.Controls.Add(Me.Label1)
        Me.szDialog.Controls.Add(Me.ucDateSel)
        Me.szDialog.Controls.Add(Me.btValidStats)
        Me.szDialog.GridDefinition = resources.GetString("szDialog.GridDefinition")
        resources.ApplyResources(Me.szDialog, "szDialog")
        Me.szDialog.Controls.SetChildIndex(Me.btClose, 0)
        Me.szDialog.Controls.SetChildIndex(Me.btPrint, 0)
        Me.szDialog.Controls.SetChildIndex(Me.gbResult, 0)
        Me.szDialog.Controls.SetChildIndex(Me.btSearch, 0)
        Me.szDialog.Controls.SetChildIndex(Me.elemSel, 0)
        Me.szDialog.Controls.SetChildIndex(Me.btValidStats, 0)
        Me.szDialog.Controls.SetChildIndex(Me.lblNoResult, 0)
        Me.szDialog.Controls.SetChildIndex(Me.ucDateSel, 0)
        Me.szDialog.Controls.SetChildIndex(Me.Label1, 0)
        Me.szDialog.Controls.SetChildIndex(Me.btExportComptable, 0)
        Me.szDialog.Controls.SetChildIndex(Me.btCheckInfoCloture, 0)
        '
        'btClose
        '
        resources.ApplyResources(Me.btClose, "btClose")
        '
        'btPrint
        '
        resources.ApplyResources(Me.btPrint, "btPrint")
        '
        'C1StatusBar1
        '
        Me.C1StatusBar1.Location = New System.Drawing.Point(0, 374)
        Me.C1StatusBar1.Size = New System.Drawing.Size(564, 23)
        '
        'btValidStats
        '
        resources.ApplyResources(Me.btValidStats, "btValidStats")
        Me.btValidStats.Name = "btValidStats"
        Me.tTip.SetToolTip(Me.btValidStats, resources.GetString("btValidStats.ToolTip"))
        Me.btValidStats.UseVisualStyleBackColor = True
        '
        'ucDateSel
        '
        Me.ucDateSel.ForeColor = System.Drawing.SystemColors.ControlText
        resources.ApplyResources(Me.ucDateSel, "ucDateSel")
        Me.ucDateSel.Name = "ucDateSel"
        Me.ucDateSel.TitleBold = False
        Me.ucDateSel.TitleText = "&Période:"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'btExportComptable
        '
        resources.ApplyResources(Me.btExportComptable, "btExportComptable")
        Me.btExportComptable.Name = "btExportComptable"
        Me.tTip.SetToolTip(Me.btExportComptable, resources.GetString("btExportComptable.ToolTip"))
        Me.btExportComptable.UseVisualStyleBackColor = True
        '
        'btCheckInfoCloture
        '
        resources.ApplyResources(Me.btCheckInfoCloture, "btCheckInfoCloture")
        Me.btCheckInfoCloture.Name = "btCheckInfoCloture"
        Me.tTip.SetToolTip(Me.btCheckInfoCloture, resources.GetString("btCheckInfoCloture.ToolTip"))
        Me.btCheckInfoCloture.UseVisualStyleBackColor = True
        '
        'frmCaisseValidStats
        '
        resources.ApplyResources(Me, "$this")
        Me.Name = "frmCaisseValidStats"
        Me.gbResult.ResumeLayout(False)
        CType(Me.fgResult, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.szDialog, System.ComponentModel.ISupportInitialize).EndInit()
        Me.szDialog.ResumeLayout(False)
        CType(Me.C1StatusBar1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btValidStats As System.Windows.Forms.Button
    Protected WithEvents ucDateSel As Syvoza.slCommun.ucDateRange
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btExportComptable As System.Windows.Forms.Button
    Friend WithEvents btCheckInfoCloture As System.Windows.Forms.Button
End Class

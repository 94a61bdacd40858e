<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmInventDetail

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmInventDetail))
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblMag = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.lblDate = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.lblDesc = New System.Windows.Forms.Label
        Me.dvInventLog = New C1.Data.C1DataView
        Me.DSInventLog = New C1.Data.C1DataSet
        Me.gbResult.SuspendLayout()
        CType(Me.fgResult, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.szDialog, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.szDialog.SuspendLayout()
        CType(Me.C1StatusBar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dvInventLog, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DSInventLog, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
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
        Me.fgResult.Tree.Style = C1.Win.C1FlexGrid.TreeStyleFlags.None
        '
        'szDialog
        '
        Me.szDialog.AutoSizeMode = C1.Win.C1Sizer.AutoSizeEnum.None
        Me.szDialog.Controls.Add(Me.Label2)
        Me.szDialog.Controls.Add(Me.Label3)
        Me.szDialog.Controls.Add(Me.Label1)
        Me.szDialog.Controls.Add(Me.lblDesc)
        Me.szDialog.Controls.Add(Me.lblMag)
        Me.szDialog.Controls.Add(Me.lblDate)
        Me.szDialog.GridDefinition = resources.GetString("szDialog.GridDefinition")
        resources.ApplyResources(Me.szDialog, "szDialog")
        Me.szDialog.Controls.SetChildIndex(Me.lblDate, 0)
        Me.szDialog.Controls.SetChildIndex(Me.lblMag, 0)
        Me.szDialog.Controls.SetChildIndex(Me.lblDesc, 0)
        Me.szDialog.Controls.SetChildIndex(Me.gbResult, 0)
        Me.szDialog.Controls.SetChildIndex(Me.Label1, 0)
        Me.szDialog.Controls.SetChildIndex(Me.btClose, 0)
        Me.szDialog.Controls.SetChildIndex(Me.Label3, 0)
        Me.szDialog.Controls.SetChildIndex(Me.btPrint, 0)
        Me.szDialog.Controls.SetChildIndex(Me.Label2, 0)
        '
        'btClose
        '
        resources.ApplyResources(Me.btClose, "btClose")
        '
        'btPrint
        '
        resources.ApplyResources(Me.btPrint, "btPrint")
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.ForeColor = System.Drawing.Color.Blue
        Me.Label1.Name = "Label1"
        '
        'lblMag
        '
        resources.ApplyResources(Me.lblMag, "lblMag")
        Me.lblMag.Name = "lblMag"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.ForeColor = System.Drawing.Color.Blue
        Me.Label3.Name = "Label3"
        '
        'lblDate
        '
        resources.ApplyResources(Me.lblDate, "lblDate")
        Me.lblDate.Name = "lblDate"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.ForeColor = System.Drawing.Color.Blue
        Me.Label2.Name = "Label2"
        '
        'lblDesc
        '
        resources.ApplyResources(Me.lblDesc, "lblDesc")
        Me.lblDesc.Name = "lblDesc"
        '
        'dvInventLog
        '
        Me.dvInventLog.DataSet = Me.DSInventLog
        Me.dvInventLog.TableName = ""
        Me.dvInventLog.TableViewName = "RechInventLogDetail"
        '
        'DSInventLog
        '
        Me.DSInventLog.DataLibrary = "slDataLibrary"
        Me.DSInventLog.DataLibraryUrl = ""
        Me.DSInventLog.DataSetDef = "DSInventLog"
        Me.DSInventLog.FillOnRequest = False
        Me.DSInventLog.Locale = New System.Globalization.CultureInfo("fr-FR")
        Me.DSInventLog.Name = "DSInventLog"
        Me.DSInventLog.SchemaClassName = "Syvoza.slDataLibrary.DataClass"
        Me.DSInventLog.SchemaDef = Nothing
        '
        'frmInventDetail
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(139, Byte), Integer), CType(CType(139, Byte), Integer), CType(CType(139, Byte), Integer))
        Me.Name = "frmInventDetail"
        Me.VisualStyleHolder = C1.Win.C1Ribbon.VisualStyle.System
        Me.gbResult.ResumeLayout(False)
        CType(Me.fgResult, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.szDialog, System.ComponentModel.ISupportInitialize).EndInit()
        Me.szDialog.ResumeLayout(False)
        Me.szDialog.PerformLayout()
        CType(Me.C1StatusBar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dvInventLog, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DSInventLog, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblMag As System.Windows.Forms.Label
    Friend WithEvents lblDate As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblDesc As System.Windows.Forms.Label
    Friend WithEvents DSInventLog As C1.Data.C1DataSet
    Friend WithEvents dvInventLog As C1.Data.C1DataView
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctrlMapPositionData
  Inherits System.Windows.Forms.UserControl

    'UserControl esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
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

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        tabpanBase = New DevExpress.Utils.Layout.TablePanel()
        SidePanel1 = New DevExpress.XtraEditors.SidePanel()
        gboxGeneral = New DevExpress.XtraEditors.GroupControl()
        CType(tabpanBase, ComponentModel.ISupportInitialize).BeginInit()
        CType(tabpanBase, DevExpress.Utils.Layout.XtraLayoutPanelBase).SuspendLayout()
        CType(gboxGeneral, ComponentModel.ISupportInitialize).BeginInit()
        SuspendLayout()
        ' 
        ' tabpanBase
        ' 
        tabpanBase.Columns.AddRange(New DevExpress.Utils.Layout.TablePanelColumn() {New DevExpress.Utils.Layout.TablePanelColumn(DevExpress.Utils.Layout.TablePanelEntityStyle.Relative, 55F)})
        tabpanBase.Controls.Add(gboxGeneral)
        tabpanBase.Controls.Add(SidePanel1)
        tabpanBase.Dock = DockStyle.Fill
        tabpanBase.Location = New Point(0, 0)
        tabpanBase.Name = "tabpanBase"
        tabpanBase.Rows.AddRange(New DevExpress.Utils.Layout.TablePanelRow() {New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 157.2001F), New DevExpress.Utils.Layout.TablePanelRow(DevExpress.Utils.Layout.TablePanelEntityStyle.Absolute, 26F)})
        tabpanBase.Size = New Size(403, 310)
        tabpanBase.TabIndex = 0
        ' 
        ' SidePanel1
        ' 
        tabpanBase.SetColumn(SidePanel1, 0)
        SidePanel1.Dock = DockStyle.Left
        SidePanel1.Location = New Point(3, 160)
        SidePanel1.Name = "SidePanel1"
        tabpanBase.SetRow(SidePanel1, 1)
        SidePanel1.Size = New Size(397, 147)
        SidePanel1.TabIndex = 0
        SidePanel1.Text = "SidePanel1"
        ' 
        ' gboxGeneral
        ' 
        tabpanBase.SetColumn(gboxGeneral, 0)
        gboxGeneral.Location = New Point(3, 3)
        gboxGeneral.Name = "gboxGeneral"
        tabpanBase.SetRow(gboxGeneral, 0)
        gboxGeneral.Size = New Size(397, 151)
        gboxGeneral.TabIndex = 1
        gboxGeneral.Text = "Element data"
        ' 
        ' ctrlMapPositionData
        ' 
        AutoScaleDimensions = New SizeF(8F, 16F)
        AutoScaleMode = AutoScaleMode.Font
        Controls.Add(tabpanBase)
        Name = "ctrlMapPositionData"
        Size = New Size(403, 310)
        CType(tabpanBase, ComponentModel.ISupportInitialize).EndInit()
        CType(tabpanBase, DevExpress.Utils.Layout.XtraLayoutPanelBase).ResumeLayout(False)
        CType(gboxGeneral, ComponentModel.ISupportInitialize).EndInit()
        ResumeLayout(False)
    End Sub
    Friend WithEvents tabpanBase As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents gboxGeneral As DevExpress.XtraEditors.GroupControl
    Friend WithEvents SidePanel1 As DevExpress.XtraEditors.SidePanel

End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMulti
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
        Me.tblContent = New System.Windows.Forms.DataGridView
        Me.lblDBG = New System.Windows.Forms.Label
        Me.colName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colInit = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colCurrHP = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colHPTot = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colHPChange = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colStatus = New System.Windows.Forms.DataGridViewTextBoxColumn
        CType(Me.tblContent, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tblContent
        '
        Me.tblContent.AllowUserToOrderColumns = True
        Me.tblContent.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.tblContent.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colName, Me.colInit, Me.colCurrHP, Me.colHPTot, Me.colHPChange, Me.colStatus})
        Me.tblContent.Location = New System.Drawing.Point(12, 12)
        Me.tblContent.Name = "tblContent"
        Me.tblContent.Size = New System.Drawing.Size(661, 180)
        Me.tblContent.TabIndex = 0
        '
        'lblDBG
        '
        Me.lblDBG.AutoSize = True
        Me.lblDBG.Location = New System.Drawing.Point(13, 199)
        Me.lblDBG.Name = "lblDBG"
        Me.lblDBG.Size = New System.Drawing.Size(39, 13)
        Me.lblDBG.TabIndex = 1
        Me.lblDBG.Text = "Label1"
        '
        'colName
        '
        Me.colName.HeaderText = "Name"
        Me.colName.Name = "colName"
        '
        'colInit
        '
        Me.colInit.HeaderText = "Initiative"
        Me.colInit.Name = "colInit"
        '
        'colCurrHP
        '
        Me.colCurrHP.HeaderText = "Current HP"
        Me.colCurrHP.Name = "colCurrHP"
        Me.colCurrHP.ReadOnly = True
        '
        'colHPTot
        '
        Me.colHPTot.HeaderText = "Total HP"
        Me.colHPTot.Name = "colHPTot"
        '
        'colHPChange
        '
        Me.colHPChange.HeaderText = "HP Change"
        Me.colHPChange.Name = "colHPChange"
        '
        'colStatus
        '
        Me.colStatus.HeaderText = "Status"
        Me.colStatus.Name = "colStatus"
        Me.colStatus.ReadOnly = True
        '
        'frmMulti
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(697, 441)
        Me.Controls.Add(Me.lblDBG)
        Me.Controls.Add(Me.tblContent)
        Me.Name = "frmMulti"
        Me.Text = "Multiple Characters"
        CType(Me.tblContent, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tblContent As System.Windows.Forms.DataGridView
    Friend WithEvents lblDBG As System.Windows.Forms.Label
    Friend WithEvents colName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colInit As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colCurrHP As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colHPTot As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colHPChange As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colStatus As System.Windows.Forms.DataGridViewTextBoxColumn
End Class

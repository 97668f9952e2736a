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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.lblName = New System.Windows.Forms.Label
        Me.tbxName = New System.Windows.Forms.TextBox
        Me.lblCurrHP = New System.Windows.Forms.Label
        Me.tbxHPCurr = New System.Windows.Forms.TextBox
        Me.grpDMG = New System.Windows.Forms.GroupBox
        Me.btnDamage = New System.Windows.Forms.Button
        Me.tbxHPDmg = New System.Windows.Forms.TextBox
        Me.lblHPDMG = New System.Windows.Forms.Label
        Me.lblBloodied = New System.Windows.Forms.Label
        Me.tbxHPHeal = New System.Windows.Forms.TextBox
        Me.lblHPHeal = New System.Windows.Forms.Label
        Me.tbxHPTotal = New System.Windows.Forms.TextBox
        Me.lblHPTotal = New System.Windows.Forms.Label
        Me.tbxHPHistory = New System.Windows.Forms.TextBox
        Me.lblHPHistory = New System.Windows.Forms.Label
        Me.grpHeal = New System.Windows.Forms.GroupBox
        Me.btnEncEnd = New System.Windows.Forms.Button
        Me.tbxHPSurgesVal = New System.Windows.Forms.TextBox
        Me.lblHPSurgesVal = New System.Windows.Forms.Label
        Me.cbxHPFree = New System.Windows.Forms.CheckBox
        Me.btnRest = New System.Windows.Forms.Button
        Me.btnSurge = New System.Windows.Forms.Button
        Me.btnSurgeSet = New System.Windows.Forms.Button
        Me.tbxSurgesTotal = New System.Windows.Forms.TextBox
        Me.lblSurgeTotal = New System.Windows.Forms.Label
        Me.tbxSurgesLeft = New System.Windows.Forms.TextBox
        Me.lblSurgesLeft = New System.Windows.Forms.Label
        Me.btnHeal = New System.Windows.Forms.Button
        Me.btnHPTotSet = New System.Windows.Forms.Button
        Me.lblDead = New System.Windows.Forms.Label
        Me.btnRez = New System.Windows.Forms.Button
        Me.lblHPTemp = New System.Windows.Forms.Label
        Me.tbxHPTemp = New System.Windows.Forms.TextBox
        Me.btnHPTempSet = New System.Windows.Forms.Button
        Me.ttpTextBoxes = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnImport = New System.Windows.Forms.Button
        Me.grpImpExp = New System.Windows.Forms.GroupBox
        Me.btnExport = New System.Windows.Forms.Button
        Me.llbMulti = New System.Windows.Forms.LinkLabel
        Me.diaSaveFileDialog = New System.Windows.Forms.SaveFileDialog
        Me.diaOpenFileDialog = New System.Windows.Forms.OpenFileDialog
        Me.grpDMG.SuspendLayout()
        Me.grpHeal.SuspendLayout()
        Me.grpImpExp.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblName
        '
        Me.lblName.AutoSize = True
        Me.lblName.Location = New System.Drawing.Point(14, 16)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(84, 13)
        Me.lblName.TabIndex = 100
        Me.lblName.Text = "Character Name"
        '
        'tbxName
        '
        Me.tbxName.Location = New System.Drawing.Point(104, 12)
        Me.tbxName.Name = "tbxName"
        Me.tbxName.Size = New System.Drawing.Size(100, 20)
        Me.tbxName.TabIndex = 200
        Me.tbxName.TabStop = False
        '
        'lblCurrHP
        '
        Me.lblCurrHP.AutoSize = True
        Me.lblCurrHP.Location = New System.Drawing.Point(14, 39)
        Me.lblCurrHP.Name = "lblCurrHP"
        Me.lblCurrHP.Size = New System.Drawing.Size(59, 13)
        Me.lblCurrHP.TabIndex = 101
        Me.lblCurrHP.Text = "Current HP"
        Me.ttpTextBoxes.SetToolTip(Me.lblCurrHP, "Current hitpoints this character has")
        '
        'tbxHPCurr
        '
        Me.tbxHPCurr.Location = New System.Drawing.Point(79, 36)
        Me.tbxHPCurr.Name = "tbxHPCurr"
        Me.tbxHPCurr.ReadOnly = True
        Me.tbxHPCurr.Size = New System.Drawing.Size(32, 20)
        Me.tbxHPCurr.TabIndex = 201
        Me.tbxHPCurr.TabStop = False
        '
        'grpDMG
        '
        Me.grpDMG.Controls.Add(Me.btnDamage)
        Me.grpDMG.Controls.Add(Me.tbxHPDmg)
        Me.grpDMG.Controls.Add(Me.lblHPDMG)
        Me.grpDMG.Location = New System.Drawing.Point(12, 113)
        Me.grpDMG.Name = "grpDMG"
        Me.grpDMG.Size = New System.Drawing.Size(203, 41)
        Me.grpDMG.TabIndex = 300
        Me.grpDMG.TabStop = False
        Me.grpDMG.Text = "Damage"
        '
        'btnDamage
        '
        Me.btnDamage.Location = New System.Drawing.Point(132, 11)
        Me.btnDamage.Name = "btnDamage"
        Me.btnDamage.Size = New System.Drawing.Size(60, 23)
        Me.btnDamage.TabIndex = 6
        Me.btnDamage.Text = "Update"
        Me.btnDamage.UseVisualStyleBackColor = True
        '
        'tbxHPDmg
        '
        Me.tbxHPDmg.Location = New System.Drawing.Point(93, 13)
        Me.tbxHPDmg.Name = "tbxHPDmg"
        Me.tbxHPDmg.Size = New System.Drawing.Size(32, 20)
        Me.tbxHPDmg.TabIndex = 5
        '
        'lblHPDMG
        '
        Me.lblHPDMG.AutoSize = True
        Me.lblHPDMG.Location = New System.Drawing.Point(6, 16)
        Me.lblHPDMG.Name = "lblHPDMG"
        Me.lblHPDMG.Size = New System.Drawing.Size(81, 13)
        Me.lblHPDMG.TabIndex = 104
        Me.lblHPDMG.Text = "Damage Taken"
        Me.ttpTextBoxes.SetToolTip(Me.lblHPDMG, "Total Damage Taken")
        '
        'lblBloodied
        '
        Me.lblBloodied.AutoSize = True
        Me.lblBloodied.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBloodied.Location = New System.Drawing.Point(141, 39)
        Me.lblBloodied.Name = "lblBloodied"
        Me.lblBloodied.Size = New System.Drawing.Size(60, 13)
        Me.lblBloodied.TabIndex = 111
        Me.lblBloodied.Text = "Bloodied!"
        Me.lblBloodied.Visible = False
        '
        'tbxHPHeal
        '
        Me.tbxHPHeal.Location = New System.Drawing.Point(93, 13)
        Me.tbxHPHeal.Name = "tbxHPHeal"
        Me.tbxHPHeal.Size = New System.Drawing.Size(32, 20)
        Me.tbxHPHeal.TabIndex = 7
        '
        'lblHPHeal
        '
        Me.lblHPHeal.AutoSize = True
        Me.lblHPHeal.Location = New System.Drawing.Point(18, 16)
        Me.lblHPHeal.Name = "lblHPHeal"
        Me.lblHPHeal.Size = New System.Drawing.Size(68, 13)
        Me.lblHPHeal.TabIndex = 105
        Me.lblHPHeal.Text = "Heal Amount"
        Me.ttpTextBoxes.SetToolTip(Me.lblHPHeal, "Amount of healing recieved")
        '
        'tbxHPTotal
        '
        Me.tbxHPTotal.Location = New System.Drawing.Point(79, 62)
        Me.tbxHPTotal.Name = "tbxHPTotal"
        Me.tbxHPTotal.Size = New System.Drawing.Size(32, 20)
        Me.tbxHPTotal.TabIndex = 1
        '
        'lblHPTotal
        '
        Me.lblHPTotal.AutoSize = True
        Me.lblHPTotal.Location = New System.Drawing.Point(42, 65)
        Me.lblHPTotal.Name = "lblHPTotal"
        Me.lblHPTotal.Size = New System.Drawing.Size(31, 13)
        Me.lblHPTotal.TabIndex = 102
        Me.lblHPTotal.Text = "Total"
        Me.ttpTextBoxes.SetToolTip(Me.lblHPTotal, "Total HP this character has")
        '
        'tbxHPHistory
        '
        Me.tbxHPHistory.Location = New System.Drawing.Point(221, 55)
        Me.tbxHPHistory.Multiline = True
        Me.tbxHPHistory.Name = "tbxHPHistory"
        Me.tbxHPHistory.ReadOnly = True
        Me.tbxHPHistory.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.tbxHPHistory.Size = New System.Drawing.Size(132, 290)
        Me.tbxHPHistory.TabIndex = 204
        Me.tbxHPHistory.TabStop = False
        '
        'lblHPHistory
        '
        Me.lblHPHistory.AutoSize = True
        Me.lblHPHistory.Location = New System.Drawing.Point(218, 39)
        Me.lblHPHistory.Name = "lblHPHistory"
        Me.lblHPHistory.Size = New System.Drawing.Size(39, 13)
        Me.lblHPHistory.TabIndex = 109
        Me.lblHPHistory.Text = "History"
        '
        'grpHeal
        '
        Me.grpHeal.Controls.Add(Me.btnEncEnd)
        Me.grpHeal.Controls.Add(Me.tbxHPSurgesVal)
        Me.grpHeal.Controls.Add(Me.lblHPSurgesVal)
        Me.grpHeal.Controls.Add(Me.cbxHPFree)
        Me.grpHeal.Controls.Add(Me.btnRest)
        Me.grpHeal.Controls.Add(Me.btnSurge)
        Me.grpHeal.Controls.Add(Me.btnSurgeSet)
        Me.grpHeal.Controls.Add(Me.tbxSurgesTotal)
        Me.grpHeal.Controls.Add(Me.lblSurgeTotal)
        Me.grpHeal.Controls.Add(Me.tbxSurgesLeft)
        Me.grpHeal.Controls.Add(Me.lblSurgesLeft)
        Me.grpHeal.Controls.Add(Me.btnHeal)
        Me.grpHeal.Controls.Add(Me.tbxHPHeal)
        Me.grpHeal.Controls.Add(Me.lblHPHeal)
        Me.grpHeal.Location = New System.Drawing.Point(12, 160)
        Me.grpHeal.Name = "grpHeal"
        Me.grpHeal.Size = New System.Drawing.Size(203, 185)
        Me.grpHeal.TabIndex = 201
        Me.grpHeal.TabStop = False
        Me.grpHeal.Text = "Healing"
        '
        'btnEncEnd
        '
        Me.btnEncEnd.Location = New System.Drawing.Point(12, 156)
        Me.btnEncEnd.Name = "btnEncEnd"
        Me.btnEncEnd.Size = New System.Drawing.Size(75, 23)
        Me.btnEncEnd.TabIndex = 14
        Me.btnEncEnd.Text = "End Enc"
        Me.ttpTextBoxes.SetToolTip(Me.btnEncEnd, "Click this button at the end of the encounter")
        Me.btnEncEnd.UseVisualStyleBackColor = True
        '
        'tbxHPSurgesVal
        '
        Me.tbxHPSurgesVal.Location = New System.Drawing.Point(93, 61)
        Me.tbxHPSurgesVal.Name = "tbxHPSurgesVal"
        Me.tbxHPSurgesVal.ReadOnly = True
        Me.tbxHPSurgesVal.Size = New System.Drawing.Size(32, 20)
        Me.tbxHPSurgesVal.TabIndex = 202
        Me.tbxHPSurgesVal.TabStop = False
        '
        'lblHPSurgesVal
        '
        Me.lblHPSurgesVal.AutoSize = True
        Me.lblHPSurgesVal.Location = New System.Drawing.Point(33, 64)
        Me.lblHPSurgesVal.Name = "lblHPSurgesVal"
        Me.lblHPSurgesVal.Size = New System.Drawing.Size(53, 13)
        Me.lblHPSurgesVal.TabIndex = 106
        Me.lblHPSurgesVal.Text = "Surge Val"
        Me.ttpTextBoxes.SetToolTip(Me.lblHPSurgesVal, "Amount of healing a surge will yield")
        '
        'cbxHPFree
        '
        Me.cbxHPFree.AutoSize = True
        Me.cbxHPFree.Location = New System.Drawing.Point(21, 39)
        Me.cbxHPFree.Name = "cbxHPFree"
        Me.cbxHPFree.Size = New System.Drawing.Size(61, 17)
        Me.cbxHPFree.TabIndex = 8
        Me.cbxHPFree.Text = "Freebie"
        Me.ttpTextBoxes.SetToolTip(Me.cbxHPFree, "Check this box if the healing recieved does not require the expendature of a heal" & _
                "ing surge")
        Me.cbxHPFree.UseVisualStyleBackColor = True
        '
        'btnRest
        '
        Me.btnRest.Location = New System.Drawing.Point(117, 156)
        Me.btnRest.Name = "btnRest"
        Me.btnRest.Size = New System.Drawing.Size(75, 23)
        Me.btnRest.TabIndex = 13
        Me.btnRest.Text = "Rest"
        Me.ttpTextBoxes.SetToolTip(Me.btnRest, "Click this button when you rest (6 hour rest)")
        Me.btnRest.UseVisualStyleBackColor = True
        '
        'btnSurge
        '
        Me.btnSurge.Location = New System.Drawing.Point(132, 93)
        Me.btnSurge.Name = "btnSurge"
        Me.btnSurge.Size = New System.Drawing.Size(60, 23)
        Me.btnSurge.TabIndex = 10
        Me.btnSurge.Text = "Surge"
        Me.btnSurge.UseVisualStyleBackColor = True
        '
        'btnSurgeSet
        '
        Me.btnSurgeSet.Location = New System.Drawing.Point(133, 127)
        Me.btnSurgeSet.Name = "btnSurgeSet"
        Me.btnSurgeSet.Size = New System.Drawing.Size(59, 23)
        Me.btnSurgeSet.TabIndex = 12
        Me.btnSurgeSet.Text = "Set"
        Me.btnSurgeSet.UseVisualStyleBackColor = True
        '
        'tbxSurgesTotal
        '
        Me.tbxSurgesTotal.Location = New System.Drawing.Point(93, 129)
        Me.tbxSurgesTotal.Name = "tbxSurgesTotal"
        Me.tbxSurgesTotal.Size = New System.Drawing.Size(32, 20)
        Me.tbxSurgesTotal.TabIndex = 11
        '
        'lblSurgeTotal
        '
        Me.lblSurgeTotal.AutoSize = True
        Me.lblSurgeTotal.Location = New System.Drawing.Point(20, 132)
        Me.lblSurgeTotal.Name = "lblSurgeTotal"
        Me.lblSurgeTotal.Size = New System.Drawing.Size(67, 13)
        Me.lblSurgeTotal.TabIndex = 108
        Me.lblSurgeTotal.Text = "Total Surges"
        Me.ttpTextBoxes.SetToolTip(Me.lblSurgeTotal, "Total number of healing surges per day this character can use")
        '
        'tbxSurgesLeft
        '
        Me.tbxSurgesLeft.Location = New System.Drawing.Point(93, 95)
        Me.tbxSurgesLeft.Name = "tbxSurgesLeft"
        Me.tbxSurgesLeft.ReadOnly = True
        Me.tbxSurgesLeft.Size = New System.Drawing.Size(32, 20)
        Me.tbxSurgesLeft.TabIndex = 203
        Me.tbxSurgesLeft.TabStop = False
        '
        'lblSurgesLeft
        '
        Me.lblSurgesLeft.AutoSize = True
        Me.lblSurgesLeft.Location = New System.Drawing.Point(25, 98)
        Me.lblSurgesLeft.Name = "lblSurgesLeft"
        Me.lblSurgesLeft.Size = New System.Drawing.Size(61, 13)
        Me.lblSurgesLeft.TabIndex = 107
        Me.lblSurgesLeft.Text = "Surges Left"
        Me.ttpTextBoxes.SetToolTip(Me.lblSurgesLeft, "Number of healing surges left for the day")
        '
        'btnHeal
        '
        Me.btnHeal.Location = New System.Drawing.Point(132, 11)
        Me.btnHeal.Name = "btnHeal"
        Me.btnHeal.Size = New System.Drawing.Size(60, 23)
        Me.btnHeal.TabIndex = 9
        Me.btnHeal.Text = "Update"
        Me.btnHeal.UseVisualStyleBackColor = True
        '
        'btnHPTotSet
        '
        Me.btnHPTotSet.Location = New System.Drawing.Point(145, 60)
        Me.btnHPTotSet.Name = "btnHPTotSet"
        Me.btnHPTotSet.Size = New System.Drawing.Size(59, 23)
        Me.btnHPTotSet.TabIndex = 2
        Me.btnHPTotSet.Text = "Set"
        Me.btnHPTotSet.UseVisualStyleBackColor = True
        '
        'lblDead
        '
        Me.lblDead.AutoSize = True
        Me.lblDead.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDead.Location = New System.Drawing.Point(117, 39)
        Me.lblDead.Name = "lblDead"
        Me.lblDead.Size = New System.Drawing.Size(45, 13)
        Me.lblDead.TabIndex = 110
        Me.lblDead.Text = "DEAD!"
        Me.lblDead.Visible = False
        '
        'btnRez
        '
        Me.btnRez.Location = New System.Drawing.Point(221, 10)
        Me.btnRez.Name = "btnRez"
        Me.btnRez.Size = New System.Drawing.Size(75, 23)
        Me.btnRez.TabIndex = 14
        Me.btnRez.TabStop = False
        Me.btnRez.Text = "Resurrect"
        Me.btnRez.UseVisualStyleBackColor = True
        Me.btnRez.Visible = False
        '
        'lblHPTemp
        '
        Me.lblHPTemp.AutoSize = True
        Me.lblHPTemp.Location = New System.Drawing.Point(21, 90)
        Me.lblHPTemp.Name = "lblHPTemp"
        Me.lblHPTemp.Size = New System.Drawing.Size(52, 13)
        Me.lblHPTemp.TabIndex = 103
        Me.lblHPTemp.Text = "Temp HP"
        Me.ttpTextBoxes.SetToolTip(Me.lblHPTemp, "Temporary Hitpoints for this encounter")
        '
        'tbxHPTemp
        '
        Me.tbxHPTemp.Location = New System.Drawing.Point(79, 87)
        Me.tbxHPTemp.Name = "tbxHPTemp"
        Me.tbxHPTemp.Size = New System.Drawing.Size(32, 20)
        Me.tbxHPTemp.TabIndex = 3
        '
        'btnHPTempSet
        '
        Me.btnHPTempSet.Location = New System.Drawing.Point(145, 84)
        Me.btnHPTempSet.Name = "btnHPTempSet"
        Me.btnHPTempSet.Size = New System.Drawing.Size(59, 23)
        Me.btnHPTempSet.TabIndex = 4
        Me.btnHPTempSet.Text = "Set"
        Me.btnHPTempSet.UseVisualStyleBackColor = True
        '
        'ttpTextBoxes
        '
        Me.ttpTextBoxes.IsBalloon = True
        '
        'btnImport
        '
        Me.btnImport.Location = New System.Drawing.Point(7, 19)
        Me.btnImport.Name = "btnImport"
        Me.btnImport.Size = New System.Drawing.Size(75, 23)
        Me.btnImport.TabIndex = 15
        Me.btnImport.Text = "Import"
        Me.btnImport.UseVisualStyleBackColor = True
        '
        'grpImpExp
        '
        Me.grpImpExp.Controls.Add(Me.btnExport)
        Me.grpImpExp.Controls.Add(Me.btnImport)
        Me.grpImpExp.Location = New System.Drawing.Point(17, 352)
        Me.grpImpExp.Name = "grpImpExp"
        Me.grpImpExp.Size = New System.Drawing.Size(200, 50)
        Me.grpImpExp.TabIndex = 202
        Me.grpImpExp.TabStop = False
        Me.grpImpExp.Text = "Import/Export"
        '
        'btnExport
        '
        Me.btnExport.Location = New System.Drawing.Point(112, 19)
        Me.btnExport.Name = "btnExport"
        Me.btnExport.Size = New System.Drawing.Size(75, 23)
        Me.btnExport.TabIndex = 16
        Me.btnExport.Text = "Export"
        Me.btnExport.UseVisualStyleBackColor = True
        '
        'llbMulti
        '
        Me.llbMulti.AutoSize = True
        Me.llbMulti.Location = New System.Drawing.Point(303, 18)
        Me.llbMulti.Name = "llbMulti"
        Me.llbMulti.Size = New System.Drawing.Size(29, 13)
        Me.llbMulti.TabIndex = 301
        Me.llbMulti.TabStop = True
        Me.llbMulti.Text = "Multi"
        '
        'diaSaveFileDialog
        '
        Me.diaSaveFileDialog.DefaultExt = "xml"
        Me.diaSaveFileDialog.DereferenceLinks = False
        Me.diaSaveFileDialog.Filter = "XML Files (*.xml)|*.xml|All Files (*.*)|*.*"
        '
        'diaOpenFileDialog
        '
        Me.diaOpenFileDialog.DefaultExt = "xml"
        Me.diaOpenFileDialog.Filter = "XML Files (*.xml)|*.xml|All Files (*.*)|*.*"
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(358, 414)
        Me.Controls.Add(Me.llbMulti)
        Me.Controls.Add(Me.grpImpExp)
        Me.Controls.Add(Me.btnHPTempSet)
        Me.Controls.Add(Me.tbxHPTemp)
        Me.Controls.Add(Me.lblHPTemp)
        Me.Controls.Add(Me.btnRez)
        Me.Controls.Add(Me.lblDead)
        Me.Controls.Add(Me.btnHPTotSet)
        Me.Controls.Add(Me.grpHeal)
        Me.Controls.Add(Me.lblBloodied)
        Me.Controls.Add(Me.lblHPHistory)
        Me.Controls.Add(Me.grpDMG)
        Me.Controls.Add(Me.tbxHPHistory)
        Me.Controls.Add(Me.tbxName)
        Me.Controls.Add(Me.lblName)
        Me.Controls.Add(Me.lblCurrHP)
        Me.Controls.Add(Me.lblHPTotal)
        Me.Controls.Add(Me.tbxHPTotal)
        Me.Controls.Add(Me.tbxHPCurr)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmMain"
        Me.Text = "D&D 4.0 HP Calculator"
        Me.grpDMG.ResumeLayout(False)
        Me.grpDMG.PerformLayout()
        Me.grpHeal.ResumeLayout(False)
        Me.grpHeal.PerformLayout()
        Me.grpImpExp.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents tbxName As System.Windows.Forms.TextBox
    Friend WithEvents lblCurrHP As System.Windows.Forms.Label
    Friend WithEvents tbxHPCurr As System.Windows.Forms.TextBox
    Friend WithEvents grpDMG As System.Windows.Forms.GroupBox
    Friend WithEvents lblHPTotal As System.Windows.Forms.Label
    Friend WithEvents lblBloodied As System.Windows.Forms.Label
    Friend WithEvents btnDamage As System.Windows.Forms.Button
    Friend WithEvents tbxHPHeal As System.Windows.Forms.TextBox
    Friend WithEvents lblHPHeal As System.Windows.Forms.Label
    Friend WithEvents tbxHPDmg As System.Windows.Forms.TextBox
    Friend WithEvents lblHPDMG As System.Windows.Forms.Label
    Friend WithEvents tbxHPTotal As System.Windows.Forms.TextBox
    Friend WithEvents lblHPHistory As System.Windows.Forms.Label
    Friend WithEvents tbxHPHistory As System.Windows.Forms.TextBox
    Friend WithEvents grpHeal As System.Windows.Forms.GroupBox
    Friend WithEvents btnHeal As System.Windows.Forms.Button
    Friend WithEvents btnSurgeSet As System.Windows.Forms.Button
    Friend WithEvents tbxSurgesTotal As System.Windows.Forms.TextBox
    Friend WithEvents lblSurgeTotal As System.Windows.Forms.Label
    Friend WithEvents tbxSurgesLeft As System.Windows.Forms.TextBox
    Friend WithEvents lblSurgesLeft As System.Windows.Forms.Label
    Friend WithEvents btnSurge As System.Windows.Forms.Button
    Friend WithEvents btnHPTotSet As System.Windows.Forms.Button
    Friend WithEvents lblDead As System.Windows.Forms.Label
    Friend WithEvents btnRest As System.Windows.Forms.Button
    Friend WithEvents btnRez As System.Windows.Forms.Button
    Friend WithEvents cbxHPFree As System.Windows.Forms.CheckBox
    Friend WithEvents lblHPSurgesVal As System.Windows.Forms.Label
    Friend WithEvents tbxHPSurgesVal As System.Windows.Forms.TextBox
    Friend WithEvents lblHPTemp As System.Windows.Forms.Label
    Friend WithEvents tbxHPTemp As System.Windows.Forms.TextBox
    Friend WithEvents btnHPTempSet As System.Windows.Forms.Button
    Friend WithEvents btnEncEnd As System.Windows.Forms.Button
    Friend WithEvents ttpTextBoxes As System.Windows.Forms.ToolTip
    Friend WithEvents btnImport As System.Windows.Forms.Button
    Friend WithEvents grpImpExp As System.Windows.Forms.GroupBox
    Friend WithEvents btnExport As System.Windows.Forms.Button
    Friend WithEvents llbMulti As System.Windows.Forms.LinkLabel
    Friend WithEvents diaSaveFileDialog As System.Windows.Forms.SaveFileDialog
    Friend WithEvents diaOpenFileDialog As System.Windows.Forms.OpenFileDialog

End Class

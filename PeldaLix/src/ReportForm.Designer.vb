<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ReportForm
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
        Me.rbRPLast7Days = New System.Windows.Forms.RadioButton()
        Me.rbRPCurrentMonth = New System.Windows.Forms.RadioButton()
        Me.rbRPLast30days = New System.Windows.Forms.RadioButton()
        Me.rbRPFromToDate = New System.Windows.Forms.RadioButton()
        Me.rbRPToday = New System.Windows.Forms.RadioButton()
        Me.lRPFrom = New System.Windows.Forms.Label()
        Me.lRPTo = New System.Windows.Forms.Label()
        Me.txtRPFromDate = New System.Windows.Forms.TextBox()
        Me.txtRPToDate = New System.Windows.Forms.TextBox()
        Me.btnRPConfirm = New System.Windows.Forms.Button()
        Me.btnRPAbort = New System.Windows.Forms.Button()
        Me.gbRPInterval = New System.Windows.Forms.GroupBox()
        Me.gbRPSelectionType = New System.Windows.Forms.GroupBox()
        Me.rbRPstUmpayed = New System.Windows.Forms.RadioButton()
        Me.rbRPstPayed = New System.Windows.Forms.RadioButton()
        Me.rbRPstAll = New System.Windows.Forms.RadioButton()
        Me.gbRPInterval.SuspendLayout()
        Me.gbRPSelectionType.SuspendLayout()
        Me.SuspendLayout()
        '
        'rbRPLast7Days
        '
        Me.rbRPLast7Days.AutoSize = True
        Me.rbRPLast7Days.Location = New System.Drawing.Point(6, 42)
        Me.rbRPLast7Days.Name = "rbRPLast7Days"
        Me.rbRPLast7Days.Size = New System.Drawing.Size(87, 17)
        Me.rbRPLast7Days.TabIndex = 1
        Me.rbRPLast7Days.Text = "Last 7 days"
        Me.rbRPLast7Days.UseVisualStyleBackColor = True
        '
        'rbRPCurrentMonth
        '
        Me.rbRPCurrentMonth.AutoSize = True
        Me.rbRPCurrentMonth.Location = New System.Drawing.Point(6, 65)
        Me.rbRPCurrentMonth.Name = "rbRPCurrentMonth"
        Me.rbRPCurrentMonth.Size = New System.Drawing.Size(94, 17)
        Me.rbRPCurrentMonth.TabIndex = 2
        Me.rbRPCurrentMonth.Text = "Current month"
        Me.rbRPCurrentMonth.UseVisualStyleBackColor = True
        '
        'rbRPLast30days
        '
        Me.rbRPLast30days.AutoSize = True
        Me.rbRPLast30days.Location = New System.Drawing.Point(6, 88)
        Me.rbRPLast30days.Name = "rbRPLast30days"
        Me.rbRPLast30days.Size = New System.Drawing.Size(93, 17)
        Me.rbRPLast30days.TabIndex = 3
        Me.rbRPLast30days.Text = "Last 30 days"
        Me.rbRPLast30days.UseVisualStyleBackColor = True
        '
        'rbRPFromToDate
        '
        Me.rbRPFromToDate.AutoSize = True
        Me.rbRPFromToDate.Location = New System.Drawing.Point(6, 111)
        Me.rbRPFromToDate.Name = "rbRPFromToDate"
        Me.rbRPFromToDate.Size = New System.Drawing.Size(120, 17)
        Me.rbRPFromToDate.TabIndex = 4
        Me.rbRPFromToDate.Text = "From date to date"
        Me.rbRPFromToDate.UseVisualStyleBackColor = True
        '
        'rbRPToday
        '
        Me.rbRPToday.AutoSize = True
        Me.rbRPToday.Checked = True
        Me.rbRPToday.Location = New System.Drawing.Point(6, 19)
        Me.rbRPToday.Name = "rbRPToday"
        Me.rbRPToday.Size = New System.Drawing.Size(47, 17)
        Me.rbRPToday.TabIndex = 0
        Me.rbRPToday.TabStop = True
        Me.rbRPToday.Text = "Today"
        Me.rbRPToday.UseVisualStyleBackColor = True
        '
        'lRPFrom
        '
        Me.lRPFrom.AutoSize = True
        Me.lRPFrom.Location = New System.Drawing.Point(25, 134)
        Me.lRPFrom.Name = "lRPFrom"
        Me.lRPFrom.Size = New System.Drawing.Size(57, 13)
        Me.lRPFrom.TabIndex = 5
        Me.lRPFrom.Text = "From date:"
        '
        'lRPTo
        '
        Me.lRPTo.AutoSize = True
        Me.lRPTo.Location = New System.Drawing.Point(25, 156)
        Me.lRPTo.Name = "lRPTo"
        Me.lRPTo.Size = New System.Drawing.Size(50, 13)
        Me.lRPTo.TabIndex = 6
        Me.lRPTo.Text = "To date:"
        '
        'txtRPFromDate
        '
        Me.txtRPFromDate.Enabled = False
        Me.txtRPFromDate.Location = New System.Drawing.Point(135, 131)
        Me.txtRPFromDate.Name = "txtRPFromDate"
        Me.txtRPFromDate.Size = New System.Drawing.Size(100, 20)
        Me.txtRPFromDate.TabIndex = 7
        '
        'txtRPToDate
        '
        Me.txtRPToDate.Enabled = False
        Me.txtRPToDate.Location = New System.Drawing.Point(135, 153)
        Me.txtRPToDate.Name = "txtRPToDate"
        Me.txtRPToDate.Size = New System.Drawing.Size(100, 20)
        Me.txtRPToDate.TabIndex = 8
        '
        'btnRPConfirm
        '
        Me.btnRPConfirm.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnRPConfirm.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnRPConfirm.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnRPConfirm.Image = ImageResources.Ok
        Me.btnRPConfirm.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnRPConfirm.Location = New System.Drawing.Point(180, 300)
        Me.btnRPConfirm.Name = "btnRPConfirm"
        Me.btnRPConfirm.Size = New System.Drawing.Size(84, 43)
        Me.btnRPConfirm.TabIndex = 10
        Me.btnRPConfirm.Text = "&Ok"
        Me.btnRPConfirm.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnRPConfirm.UseVisualStyleBackColor = True
        '
        'btnRPAbort
        '
        Me.btnRPAbort.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnRPAbort.DialogResult = System.Windows.Forms.DialogResult.No
        Me.btnRPAbort.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnRPAbort.Image = ImageResources._Exit
        Me.btnRPAbort.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnRPAbort.Location = New System.Drawing.Point(12, 300)
        Me.btnRPAbort.Name = "btnRPAbort"
        Me.btnRPAbort.Size = New System.Drawing.Size(84, 43)
        Me.btnRPAbort.TabIndex = 9
        Me.btnRPAbort.Text = "&Exit"
        Me.btnRPAbort.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnRPAbort.UseVisualStyleBackColor = True
        '
        'gbRPInterval
        '
        Me.gbRPInterval.Controls.Add(Me.rbRPToday)
        Me.gbRPInterval.Controls.Add(Me.rbRPLast7Days)
        Me.gbRPInterval.Controls.Add(Me.rbRPCurrentMonth)
        Me.gbRPInterval.Controls.Add(Me.txtRPToDate)
        Me.gbRPInterval.Controls.Add(Me.rbRPLast30days)
        Me.gbRPInterval.Controls.Add(Me.txtRPFromDate)
        Me.gbRPInterval.Controls.Add(Me.rbRPFromToDate)
        Me.gbRPInterval.Controls.Add(Me.lRPTo)
        Me.gbRPInterval.Controls.Add(Me.lRPFrom)
        Me.gbRPInterval.Location = New System.Drawing.Point(12, 12)
        Me.gbRPInterval.Name = "gbRPInterval"
        Me.gbRPInterval.Size = New System.Drawing.Size(252, 182)
        Me.gbRPInterval.TabIndex = 11
        Me.gbRPInterval.TabStop = False
        Me.gbRPInterval.Text = "Period"
        '
        'gbRPSelectionType
        '
        Me.gbRPSelectionType.Controls.Add(Me.rbRPstUmpayed)
        Me.gbRPSelectionType.Controls.Add(Me.rbRPstPayed)
        Me.gbRPSelectionType.Controls.Add(Me.rbRPstAll)
        Me.gbRPSelectionType.Location = New System.Drawing.Point(12, 206)
        Me.gbRPSelectionType.Name = "gbRPSelectionType"
        Me.gbRPSelectionType.Size = New System.Drawing.Size(252, 88)
        Me.gbRPSelectionType.TabIndex = 12
        Me.gbRPSelectionType.TabStop = False
        Me.gbRPSelectionType.Text = "Selection type"
        '
        'rbRPstUmpayed
        '
        Me.rbRPstUmpayed.AutoSize = True
        Me.rbRPstUmpayed.Location = New System.Drawing.Point(7, 65)
        Me.rbRPstUmpayed.Name = "rbRPstUmpayed"
        Me.rbRPstUmpayed.Size = New System.Drawing.Size(230, 17)
        Me.rbRPstUmpayed.TabIndex = 3
        Me.rbRPstUmpayed.Text = "Bills with umpayed or partially payed chashes"
        Me.rbRPstUmpayed.UseVisualStyleBackColor = True
        '
        'rbRPstPayed
        '
        Me.rbRPstPayed.AutoSize = True
        Me.rbRPstPayed.Checked = True
        Me.rbRPstPayed.Location = New System.Drawing.Point(6, 42)
        Me.rbRPstPayed.Name = "rbRPstPayed"
        Me.rbRPstPayed.Size = New System.Drawing.Size(209, 17)
        Me.rbRPstPayed.TabIndex = 2
        Me.rbRPstPayed.TabStop = True
        Me.rbRPstPayed.Text = "Bills with only payed full or on account bills"
        Me.rbRPstPayed.UseVisualStyleBackColor = True
        '
        'rbRPstAll
        '
        Me.rbRPstAll.AutoSize = True
        Me.rbRPstAll.Location = New System.Drawing.Point(6, 19)
        Me.rbRPstAll.Name = "rbRPstAll"
        Me.rbRPstAll.Size = New System.Drawing.Size(176, 17)
        Me.rbRPstAll.TabIndex = 1
        Me.rbRPstAll.Text = "All bills selected in stripe center"
        Me.rbRPstAll.UseVisualStyleBackColor = True
        '
        'frmReport
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(273, 347)
        Me.ControlBox = False
        Me.Controls.Add(Me.gbRPSelectionType)
        Me.Controls.Add(Me.gbRPInterval)
        Me.Controls.Add(Me.btnRPConfirm)
        Me.Controls.Add(Me.btnRPAbort)
        Me.Name = "frmReport"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Stripe Report Parameters"
        Me.gbRPInterval.ResumeLayout(False)
        Me.gbRPInterval.PerformLayout()
        Me.gbRPSelectionType.ResumeLayout(False)
        Me.gbRPSelectionType.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents rbRPLast7Days As System.Windows.Forms.RadioButton
    Friend WithEvents rbRPCurrentMonth As System.Windows.Forms.RadioButton
    Friend WithEvents rbRPLast30days As System.Windows.Forms.RadioButton
    Friend WithEvents rbRPFromToDate As System.Windows.Forms.RadioButton
    Friend WithEvents rbRPToday As System.Windows.Forms.RadioButton
    Friend WithEvents lRPFrom As System.Windows.Forms.Label
    Friend WithEvents lRPTo As System.Windows.Forms.Label
    Friend WithEvents txtRPFromDate As System.Windows.Forms.TextBox
    Friend WithEvents txtRPToDate As System.Windows.Forms.TextBox
    Friend WithEvents btnRPConfirm As System.Windows.Forms.Button
    Friend WithEvents btnRPAbort As System.Windows.Forms.Button
    Friend WithEvents gbRPInterval As System.Windows.Forms.GroupBox
    Friend WithEvents gbRPSelectionType As System.Windows.Forms.GroupBox
    Friend WithEvents rbRPstUmpayed As System.Windows.Forms.RadioButton
    Friend WithEvents rbRPstPayed As System.Windows.Forms.RadioButton
    Friend WithEvents rbRPstAll As System.Windows.Forms.RadioButton
End Class

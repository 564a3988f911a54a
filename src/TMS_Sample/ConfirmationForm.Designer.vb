Namespace TMS_Sample.TMS_Sample
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ConfirmationForm
    Inherits System.Windows.Forms.Form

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
    Private Sub InitializeComponent()
        Me.stGroupEjectPocket = New System.Windows.Forms.GroupBox
        Me.btnRadioEPSubPocket = New System.Windows.Forms.RadioButton
        Me.btnRadioEPMainPocket = New System.Windows.Forms.RadioButton
        Me.btnCheckCancel = New System.Windows.Forms.CheckBox
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.stGroupEjectPocket.SuspendLayout()
        Me.SuspendLayout()
        '
        'stGroupEjectPocket
        '
        Me.stGroupEjectPocket.Controls.Add(Me.btnRadioEPSubPocket)
        Me.stGroupEjectPocket.Controls.Add(Me.btnRadioEPMainPocket)
        Me.stGroupEjectPocket.Location = New System.Drawing.Point(12, 12)
        Me.stGroupEjectPocket.Name = "stGroupEjectPocket"
        Me.stGroupEjectPocket.Size = New System.Drawing.Size(260, 70)
        Me.stGroupEjectPocket.TabIndex = 0
        Me.stGroupEjectPocket.TabStop = False
        Me.stGroupEjectPocket.Text = "Eject Pocket"
        '
        'btnRadioEPMainPocket
        '
        Me.btnRadioEPMainPocket.AutoSize = True
        Me.btnRadioEPMainPocket.Location = New System.Drawing.Point(15, 20)
        Me.btnRadioEPMainPocket.Name = "btnRadioEPMainPocket"
        Me.btnRadioEPMainPocket.Size = New System.Drawing.Size(83, 17)
        Me.btnRadioEPMainPocket.TabIndex = 0
        Me.btnRadioEPMainPocket.TabStop = True
        Me.btnRadioEPMainPocket.Text = "Main Pocket"
        Me.btnRadioEPMainPocket.UseVisualStyleBackColor = True
        '
        'btnRadioEPSubPocket
        '
        Me.btnRadioEPSubPocket.AutoSize = True
        Me.btnRadioEPSubPocket.Location = New System.Drawing.Point(15, 43)
        Me.btnRadioEPSubPocket.Name = "btnRadioEPSubPocket"
        Me.btnRadioEPSubPocket.Size = New System.Drawing.Size(80, 17)
        Me.btnRadioEPSubPocket.TabIndex = 1
        Me.btnRadioEPSubPocket.Text = "Sub Pocket"
        Me.btnRadioEPSubPocket.UseVisualStyleBackColor = True
        '
        'btnCheckCancel
        '
        Me.btnCheckCancel.AutoSize = True
        Me.btnCheckCancel.Location = New System.Drawing.Point(15, 92)
        Me.btnCheckCancel.Name = "btnCheckCancel"
        Me.btnCheckCancel.Size = New System.Drawing.Size(180, 17)
        Me.btnCheckCancel.TabIndex = 1
        Me.btnCheckCancel.Text = "Cancel and rescan the document"
        Me.btnCheckCancel.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOK.Location = New System.Drawing.Point(116, 122)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 2
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        AddHandler Me.btnOK.Click, AddressOf Me.btnOK_Click
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(197, 122)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 3
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        AddHandler Me.btnCancel.Click, AddressOf Me.btnCancel_Click
        '
        'ConfirmationForm
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(284, 157)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCheckCancel)
        Me.Controls.Add(Me.stGroupEjectPocket)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ConfirmationForm"
        Me.ShowInTaskbar = False
        Me.Text = "Confirmation of the Scanned Document"
        AddHandler Me.Load, AddressOf Me.ConfirmationForm_Load
        Me.stGroupEjectPocket.ResumeLayout(False)
        Me.stGroupEjectPocket.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private stGroupEjectPocket As System.Windows.Forms.GroupBox
    Private btnRadioEPMainPocket As System.Windows.Forms.RadioButton
    Private btnRadioEPSubPocket As System.Windows.Forms.RadioButton
    Private btnCheckCancel As System.Windows.Forms.CheckBox
    Private btnOK As System.Windows.Forms.Button
    Private btnCancel As System.Windows.Forms.Button
End Class
End Namespace

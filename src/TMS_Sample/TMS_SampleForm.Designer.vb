Imports com

Namespace TMS_Sample.TMS_Sample
    Partial Public Class TMS_SampleForm
        Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

        Private components As System.ComponentModel.IContainer = Nothing
        Private btnScan As System.Windows.Forms.Button
        Private btnExit As System.Windows.Forms.Button
        Private edtMicrText As System.Windows.Forms.TextBox
        Private stMicrText As System.Windows.Forms.Label
        Private btnScanCancel As System.Windows.Forms.Button
        Private btnConfig As System.Windows.Forms.Button
        Private btnMicrCleaning As System.Windows.Forms.Button
        Private stImage4Front200BW As System.Windows.Forms.PictureBox
        Private stImage4Front100UV As System.Windows.Forms.PictureBox
        Private stImage4Back200BW As System.Windows.Forms.PictureBox
        Private stImage4Front100GS As System.Windows.Forms.PictureBox
        Private stText4Front200BW As System.Windows.Forms.Label
        Private stText4Front100GS As System.Windows.Forms.Label
        Private stText4Back200BW As System.Windows.Forms.Label
        Private stText4Front100UV As System.Windows.Forms.Label
        Private btnIqaResult As System.Windows.Forms.Button

        '-------------------------------------------------------------------------
        '   Overridden methods
        '-------------------------------------------------------------------------
        '/// 
        '/// This function is called when this application is closed.
        '/// 
        '/// between TRUE or FALSE
        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then
                If Not (components Is Nothing) Then
                    components.Dispose()
                End If

                '/// terminate the driver
                Dim res As Epson.Bank.Driver.ErrorCode = Epson.Bank.Driver.ErrorCode.ERR_SUCCESS
                Try
                    If m_objDriverControl IsNot Nothing Then
                        res = TerminateDriver()
                        If res <> Epson.Bank.Driver.ErrorCode.ERR_SUCCESS Then
                            ShowErrorMessage(res)
                        End If
                    End If
                Catch
                    MyBase.Dispose(disposing)
                End Try
            End If
            MyBase.Dispose(disposing)
        End Sub

        <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
            Me.btnScan = New System.Windows.Forms.Button()
            Me.btnExit = New System.Windows.Forms.Button()
            Me.edtMicrText = New System.Windows.Forms.TextBox()
            Me.stMicrText = New System.Windows.Forms.Label()
            Me.btnScanCancel = New System.Windows.Forms.Button()
            Me.btnConfig = New System.Windows.Forms.Button()
            Me.btnMicrCleaning = New System.Windows.Forms.Button()
            Me.stImage4Front200BW = New System.Windows.Forms.PictureBox()
            Me.stImage4Front100UV = New System.Windows.Forms.PictureBox()
            Me.stImage4Back200BW = New System.Windows.Forms.PictureBox()
            Me.stImage4Front100GS = New System.Windows.Forms.PictureBox()
            Me.stText4Front200BW = New System.Windows.Forms.Label()
            Me.stText4Front100GS = New System.Windows.Forms.Label()
            Me.stText4Back200BW = New System.Windows.Forms.Label()
            Me.stText4Front100UV = New System.Windows.Forms.Label()
            Me.btnIqaResult = New System.Windows.Forms.Button()
            CType(Me.stImage4Front200BW, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.stImage4Front100UV, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.stImage4Back200BW, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.stImage4Front100GS, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.SuspendLayout()
            '
            'btnScan
            '
            Me.btnScan.Location = New System.Drawing.Point(105, 360)
            Me.btnScan.Name = "btnScan"
            Me.btnScan.Size = New System.Drawing.Size(90, 25)
            Me.btnScan.TabIndex = 7
            Me.btnScan.Text = "Scan"
            Me.btnScan.UseVisualStyleBackColor = True
            AddHandler Me.btnScan.Click, AddressOf Me.btnScan_Click
            '
            'btnExit
            '
            Me.btnExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
            Me.btnExit.Location = New System.Drawing.Point(580, 360)
            Me.btnExit.Name = "btnExit"
            Me.btnExit.Size = New System.Drawing.Size(90, 25)
            Me.btnExit.TabIndex = 11
            Me.btnExit.Text = "Exit"
            Me.btnExit.UseVisualStyleBackColor = True
            AddHandler Me.btnExit.Click, AddressOf Me.btnExit_Click
            '
            'edtMicrText
            '
            Me.edtMicrText.Location = New System.Drawing.Point(80, 12)
            Me.edtMicrText.Name = "edtMicrText"
            Me.edtMicrText.ReadOnly = True
            Me.edtMicrText.Size = New System.Drawing.Size(510, 20)
            Me.edtMicrText.TabIndex = 1
            '
            'stMicrText
            '
            Me.stMicrText.AutoSize = True
            Me.stMicrText.Location = New System.Drawing.Point(10, 15)
            Me.stMicrText.Name = "stMicrText"
            Me.stMicrText.Size = New System.Drawing.Size(34, 13)
            Me.stMicrText.TabIndex = 0
            Me.stMicrText.Text = "MICR"
            '
            'btnScanCancel
            '
            Me.btnScanCancel.Location = New System.Drawing.Point(200, 360)
            Me.btnScanCancel.Name = "btnScanCancel"
            Me.btnScanCancel.Size = New System.Drawing.Size(90, 25)
            Me.btnScanCancel.TabIndex = 8
            Me.btnScanCancel.Text = "ScanCancel"
            Me.btnScanCancel.UseVisualStyleBackColor = True
            AddHandler Me.btnScanCancel.Click, AddressOf Me.btnScanCancel_Click
            '
            'btnConfig
            '
            Me.btnConfig.Location = New System.Drawing.Point(10, 360)
            Me.btnConfig.Name = "btnConfig"
            Me.btnConfig.Size = New System.Drawing.Size(90, 25)
            Me.btnConfig.TabIndex = 6
            Me.btnConfig.Text = "Config"
            Me.btnConfig.UseVisualStyleBackColor = True
            AddHandler Me.btnConfig.Click, AddressOf Me.btnConfig_Click
            '
            'btnMicrCleaning
            '
            Me.btnMicrCleaning.Location = New System.Drawing.Point(295, 360)
            Me.btnMicrCleaning.Name = "btnMicrCleaning"
            Me.btnMicrCleaning.Size = New System.Drawing.Size(90, 25)
            Me.btnMicrCleaning.TabIndex = 9
            Me.btnMicrCleaning.Text = "MICR Cleaning"
            Me.btnMicrCleaning.UseVisualStyleBackColor = True
            AddHandler Me.btnMicrCleaning.Click, AddressOf Me.btnMicrCleaning_Click
            '
            'stImage4Front200BW
            '
            Me.stImage4Front200BW.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
            Me.stImage4Front200BW.Location = New System.Drawing.Point(5, 55)
            Me.stImage4Front200BW.Name = "stImage4Front200BW"
            Me.stImage4Front200BW.Size = New System.Drawing.Size(330, 135)
            Me.stImage4Front200BW.TabIndex = 7
            Me.stImage4Front200BW.TabStop = False
            '
            'stImage4Front100UV
            '
            Me.stImage4Front100UV.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
            Me.stImage4Front100UV.Location = New System.Drawing.Point(340, 211)
            Me.stImage4Front100UV.Name = "stImage4Front100UV"
            Me.stImage4Front100UV.Size = New System.Drawing.Size(330, 135)
            Me.stImage4Front100UV.TabIndex = 8
            Me.stImage4Front100UV.TabStop = False
            '
            'stImage4Back200BW
            '
            Me.stImage4Back200BW.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
            Me.stImage4Back200BW.Location = New System.Drawing.Point(5, 211)
            Me.stImage4Back200BW.Name = "stImage4Back200BW"
            Me.stImage4Back200BW.Size = New System.Drawing.Size(330, 135)
            Me.stImage4Back200BW.TabIndex = 9
            Me.stImage4Back200BW.TabStop = False
            '
            'stImage4Front100GS
            '
            Me.stImage4Front100GS.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
            Me.stImage4Front100GS.Location = New System.Drawing.Point(340, 55)
            Me.stImage4Front100GS.Name = "stImage4Front100GS"
            Me.stImage4Front100GS.Size = New System.Drawing.Size(330, 135)
            Me.stImage4Front100GS.TabIndex = 10
            Me.stImage4Front100GS.TabStop = False
            '
            'stText4Front200BW
            '
            Me.stText4Front200BW.AutoSize = True
            Me.stText4Front200BW.Location = New System.Drawing.Point(5, 40)
            Me.stText4Front200BW.Name = "stText4Front200BW"
            Me.stText4Front200BW.Size = New System.Drawing.Size(102, 13)
            Me.stText4Front200BW.TabIndex = 2
            Me.stText4Front200BW.Text = "Front, 200DPI, B/W"
            '
            'stText4Front100GS
            '
            Me.stText4Front100GS.AutoSize = True
            Me.stText4Front100GS.Location = New System.Drawing.Point(340, 40)
            Me.stText4Front100GS.Name = "stText4Front100GS"
            Me.stText4Front100GS.Size = New System.Drawing.Size(126, 13)
            Me.stText4Front100GS.TabIndex = 3
            Me.stText4Front100GS.Text = "Front, 100DPI, Grayscale"
            '
            'stText4Back200BW
            '
            Me.stText4Back200BW.AutoSize = True
            Me.stText4Back200BW.Location = New System.Drawing.Point(5, 196)
            Me.stText4Back200BW.Name = "stText4Back200BW"
            Me.stText4Back200BW.Size = New System.Drawing.Size(103, 13)
            Me.stText4Back200BW.TabIndex = 4
            Me.stText4Back200BW.Text = "Back, 200DPI, B/W"
            '
            'stText4Front100UV
            '
            Me.stText4Front100UV.AutoSize = True
            Me.stText4Front100UV.Location = New System.Drawing.Point(340, 196)
            Me.stText4Front100UV.Name = "stText4Front100UV"
            Me.stText4Front100UV.Size = New System.Drawing.Size(94, 13)
            Me.stText4Front100UV.TabIndex = 5
            Me.stText4Front100UV.Text = "Front, 100DPI, UV"
            '
            'btnIqaResult
            '
            Me.btnIqaResult.Location = New System.Drawing.Point(390, 360)
            Me.btnIqaResult.Name = "btnIqaResult"
            Me.btnIqaResult.Size = New System.Drawing.Size(90, 25)
            Me.btnIqaResult.TabIndex = 10
            Me.btnIqaResult.Text = "&IQA Result"
            Me.btnIqaResult.UseVisualStyleBackColor = True
            AddHandler Me.btnIqaResult.Click, AddressOf Me.btnIqaResult_Click
            '
            'TMS_SampleForm
            '
            Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
            Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
            Me.CancelButton = Me.btnExit
            Me.ClientSize = New System.Drawing.Size(674, 392)
            Me.Controls.Add(Me.btnIqaResult)
            Me.Controls.Add(Me.stText4Front100UV)
            Me.Controls.Add(Me.stText4Back200BW)
            Me.Controls.Add(Me.stText4Front100GS)
            Me.Controls.Add(Me.stText4Front200BW)
            Me.Controls.Add(Me.stImage4Front100GS)
            Me.Controls.Add(Me.stImage4Back200BW)
            Me.Controls.Add(Me.stImage4Front100UV)
            Me.Controls.Add(Me.stImage4Front200BW)
            Me.Controls.Add(Me.btnMicrCleaning)
            Me.Controls.Add(Me.btnConfig)
            Me.Controls.Add(Me.btnScanCancel)
            Me.Controls.Add(Me.stMicrText)
            Me.Controls.Add(Me.edtMicrText)
            Me.Controls.Add(Me.btnExit)
            Me.Controls.Add(Me.btnScan)
            Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
            Me.MaximizeBox = False
            Me.MinimizeBox = False
            Me.Name = "TMS_SampleForm"
            Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
            Me.Text = "TM-S Sample Program"
            AddHandler Me.Load, AddressOf Me.TMS_SampleForm_Load
            CType(Me.stImage4Front200BW, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.stImage4Front100UV, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.stImage4Back200BW, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.stImage4Front100GS, System.ComponentModel.ISupportInitialize).EndInit()
            Me.ResumeLayout(False)
            Me.PerformLayout()

        End Sub
#End Region

    End Class
End Namespace

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmKaniPass
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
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

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblProductID = New System.Windows.Forms.Label()
        Me.lblFreeDay = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtPass = New WakoTextBoxEx.WakoTextBoxEx()
        Me.cmdTrial = New System.Windows.Forms.Button()
        Me.cmdRegist = New System.Windows.Forms.Button()
        Me.cmdMemberHP = New System.Windows.Forms.Button()
        Me.cmdEnd = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblProductID
        '
        Me.lblProductID.AutoSize = True
        Me.lblProductID.Location = New System.Drawing.Point(16, 16)
        Me.lblProductID.Name = "lblProductID"
        Me.lblProductID.Size = New System.Drawing.Size(60, 15)
        Me.lblProductID.TabIndex = 0
        Me.lblProductID.Text = "製品ID"
        '
        'lblFreeDay
        '
        Me.lblFreeDay.AutoSize = True
        Me.lblFreeDay.Location = New System.Drawing.Point(16, 44)
        Me.lblFreeDay.Name = "lblFreeDay"
        Me.lblFreeDay.Size = New System.Drawing.Size(120, 15)
        Me.lblFreeDay.TabIndex = 1
        Me.lblFreeDay.Text = "試用期間"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(16, 80)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(67, 15)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "パスワード"
        '
        'txtPass
        '
        Me.txtPass.BackColor = System.Drawing.Color.White
        Me.txtPass.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtPass.Location = New System.Drawing.Point(100, 77)
        Me.txtPass.Name = "txtPass"
        Me.txtPass.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.txtPass.OutBackColor = System.Drawing.Color.White
        Me.txtPass.Size = New System.Drawing.Size(220, 22)
        Me.txtPass.TabIndex = 3
        '
        'cmdTrial
        '
        Me.cmdTrial.Location = New System.Drawing.Point(340, 10)
        Me.cmdTrial.Name = "cmdTrial"
        Me.cmdTrial.Size = New System.Drawing.Size(120, 35)
        Me.cmdTrial.TabIndex = 4
        Me.cmdTrial.Text = "試用(&T)"
        Me.cmdTrial.UseVisualStyleBackColor = True
        '
        'cmdRegist
        '
        Me.cmdRegist.Location = New System.Drawing.Point(340, 70)
        Me.cmdRegist.Name = "cmdRegist"
        Me.cmdRegist.Size = New System.Drawing.Size(120, 35)
        Me.cmdRegist.TabIndex = 5
        Me.cmdRegist.Text = "登録(&R)"
        Me.cmdRegist.UseVisualStyleBackColor = True
        '
        'cmdMemberHP
        '
        Me.cmdMemberHP.Location = New System.Drawing.Point(16, 120)
        Me.cmdMemberHP.Name = "cmdMemberHP"
        Me.cmdMemberHP.Size = New System.Drawing.Size(200, 35)
        Me.cmdMemberHP.TabIndex = 6
        Me.cmdMemberHP.Text = "パスワードの取得(&H)"
        Me.cmdMemberHP.UseVisualStyleBackColor = True
        '
        'cmdEnd
        '
        Me.cmdEnd.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdEnd.Location = New System.Drawing.Point(340, 120)
        Me.cmdEnd.Name = "cmdEnd"
        Me.cmdEnd.Size = New System.Drawing.Size(120, 35)
        Me.cmdEnd.TabIndex = 7
        Me.cmdEnd.Text = "終了(&X)"
        Me.cmdEnd.UseVisualStyleBackColor = True
        '
        'frmKaniPass
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmdEnd
        Me.ClientSize = New System.Drawing.Size(474, 170)
        Me.Controls.Add(Me.cmdEnd)
        Me.Controls.Add(Me.cmdMemberHP)
        Me.Controls.Add(Me.cmdRegist)
        Me.Controls.Add(Me.cmdTrial)
        Me.Controls.Add(Me.txtPass)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblFreeDay)
        Me.Controls.Add(Me.lblProductID)
        Me.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmKaniPass"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "試用・登録"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblProductID As System.Windows.Forms.Label
    Friend WithEvents lblFreeDay As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtPass As WakoTextBoxEx.WakoTextBoxEx
    Friend WithEvents cmdTrial As System.Windows.Forms.Button
    Friend WithEvents cmdRegist As System.Windows.Forms.Button
    Friend WithEvents cmdMemberHP As System.Windows.Forms.Button
    Friend WithEvents cmdEnd As System.Windows.Forms.Button
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgFileSave
    Inherits System.Windows.Forms.Form

    'Form は Dispose をオーバーライドして、コンポーネント一覧をクリーンアップします。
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
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.lblFilename = New System.Windows.Forms.Label()
        Me.txtFilename = New System.Windows.Forms.TextBox()
        Me.btnBrowse = New System.Windows.Forms.Button()
        Me.lblMemo1 = New System.Windows.Forms.Label()
        Me.txtMemo1 = New System.Windows.Forms.TextBox()
        Me.lblMemo2 = New System.Windows.Forms.Label()
        Me.txtMemo2 = New System.Windows.Forms.TextBox()
        Me.lblMemo3 = New System.Windows.Forms.Label()
        Me.txtMemo3 = New System.Windows.Forms.TextBox()
        Me.lblMemo4 = New System.Windows.Forms.Label()
        Me.txtMemo4 = New System.Windows.Forms.TextBox()
        Me.lblMemo5 = New System.Windows.Forms.Label()
        Me.txtMemo5 = New System.Windows.Forms.TextBox()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.OK_Button, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Cancel_Button, 1, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(266, 200)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(146, 27)
        Me.TableLayoutPanel1.TabIndex = 7
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.Location = New System.Drawing.Point(3, 3)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(67, 21)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = "OK"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(76, 3)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(67, 21)
        Me.Cancel_Button.TabIndex = 1
        Me.Cancel_Button.Text = "キャンセル"
        '
        'lblFilename
        '
        Me.lblFilename.Location = New System.Drawing.Point(12, 18)
        Me.lblFilename.Name = "lblFilename"
        Me.lblFilename.Size = New System.Drawing.Size(64, 16)
        Me.lblFilename.Text = "ファイル名"
        '
        'txtFilename
        '
        Me.txtFilename.Location = New System.Drawing.Point(80, 15)
        Me.txtFilename.Name = "txtFilename"
        Me.txtFilename.Size = New System.Drawing.Size(260, 19)
        Me.txtFilename.TabIndex = 0
        '
        'btnBrowse
        '
        Me.btnBrowse.Location = New System.Drawing.Point(346, 13)
        Me.btnBrowse.Name = "btnBrowse"
        Me.btnBrowse.Size = New System.Drawing.Size(62, 23)
        Me.btnBrowse.TabIndex = 1
        Me.btnBrowse.Text = "参照"
        '
        'lblMemo1
        '
        Me.lblMemo1.Location = New System.Drawing.Point(12, 53)
        Me.lblMemo1.Name = "lblMemo1"
        Me.lblMemo1.Size = New System.Drawing.Size(64, 16)
        Me.lblMemo1.Text = "メモ１"
        '
        'txtMemo1
        '
        Me.txtMemo1.Location = New System.Drawing.Point(80, 50)
        Me.txtMemo1.Name = "txtMemo1"
        Me.txtMemo1.Size = New System.Drawing.Size(328, 19)
        Me.txtMemo1.TabIndex = 2
        '
        'lblMemo2
        '
        Me.lblMemo2.Location = New System.Drawing.Point(12, 81)
        Me.lblMemo2.Name = "lblMemo2"
        Me.lblMemo2.Size = New System.Drawing.Size(64, 16)
        Me.lblMemo2.Text = "メモ２"
        '
        'txtMemo2
        '
        Me.txtMemo2.Location = New System.Drawing.Point(80, 78)
        Me.txtMemo2.Name = "txtMemo2"
        Me.txtMemo2.Size = New System.Drawing.Size(328, 19)
        Me.txtMemo2.TabIndex = 3
        '
        'lblMemo3
        '
        Me.lblMemo3.Location = New System.Drawing.Point(12, 109)
        Me.lblMemo3.Name = "lblMemo3"
        Me.lblMemo3.Size = New System.Drawing.Size(64, 16)
        Me.lblMemo3.Text = "メモ３"
        '
        'txtMemo3
        '
        Me.txtMemo3.Location = New System.Drawing.Point(80, 106)
        Me.txtMemo3.Name = "txtMemo3"
        Me.txtMemo3.Size = New System.Drawing.Size(328, 19)
        Me.txtMemo3.TabIndex = 4
        '
        'lblMemo4
        '
        Me.lblMemo4.Location = New System.Drawing.Point(12, 137)
        Me.lblMemo4.Name = "lblMemo4"
        Me.lblMemo4.Size = New System.Drawing.Size(64, 16)
        Me.lblMemo4.Text = "メモ４"
        '
        'txtMemo4
        '
        Me.txtMemo4.Location = New System.Drawing.Point(80, 134)
        Me.txtMemo4.Name = "txtMemo4"
        Me.txtMemo4.Size = New System.Drawing.Size(328, 19)
        Me.txtMemo4.TabIndex = 5
        '
        'lblMemo5
        '
        Me.lblMemo5.Location = New System.Drawing.Point(12, 165)
        Me.lblMemo5.Name = "lblMemo5"
        Me.lblMemo5.Size = New System.Drawing.Size(64, 16)
        Me.lblMemo5.Text = "メモ５"
        '
        'txtMemo5
        '
        Me.txtMemo5.Location = New System.Drawing.Point(80, 162)
        Me.txtMemo5.Name = "txtMemo5"
        Me.txtMemo5.Size = New System.Drawing.Size(328, 19)
        Me.txtMemo5.TabIndex = 6
        '
        'dlgFileSave
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(424, 239)
        Me.Controls.Add(Me.lblFilename)
        Me.Controls.Add(Me.txtFilename)
        Me.Controls.Add(Me.btnBrowse)
        Me.Controls.Add(Me.lblMemo1)
        Me.Controls.Add(Me.txtMemo1)
        Me.Controls.Add(Me.lblMemo2)
        Me.Controls.Add(Me.txtMemo2)
        Me.Controls.Add(Me.lblMemo3)
        Me.Controls.Add(Me.txtMemo3)
        Me.Controls.Add(Me.lblMemo4)
        Me.Controls.Add(Me.txtMemo4)
        Me.Controls.Add(Me.lblMemo5)
        Me.Controls.Add(Me.txtMemo5)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgFileSave"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "測定ファイル保存"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents lblFilename As System.Windows.Forms.Label
    Friend WithEvents txtFilename As System.Windows.Forms.TextBox
    Friend WithEvents btnBrowse As System.Windows.Forms.Button
    Friend WithEvents lblMemo1 As System.Windows.Forms.Label
    Friend WithEvents txtMemo1 As System.Windows.Forms.TextBox
    Friend WithEvents lblMemo2 As System.Windows.Forms.Label
    Friend WithEvents txtMemo2 As System.Windows.Forms.TextBox
    Friend WithEvents lblMemo3 As System.Windows.Forms.Label
    Friend WithEvents txtMemo3 As System.Windows.Forms.TextBox
    Friend WithEvents lblMemo4 As System.Windows.Forms.Label
    Friend WithEvents txtMemo4 As System.Windows.Forms.TextBox
    Friend WithEvents lblMemo5 As System.Windows.Forms.Label
    Friend WithEvents txtMemo5 As System.Windows.Forms.TextBox
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmNumPla1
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
    'コードエディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmNumPla1))
        Me.新規ゲームNToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.新規ゲームNToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator
        Me.げーむのやり直しRToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ゲームの保存SToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.保存したゲームを開くOToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator
        Me.終了XToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.btnDone = New System.Windows.Forms.Button
        Me.Pic2 = New System.Windows.Forms.PictureBox
        Me.Pic1 = New System.Windows.Forms.PictureBox
        Me.Pic3 = New System.Windows.Forms.PictureBox
        Me.Pic5 = New System.Windows.Forms.PictureBox
        Me.Pic4 = New System.Windows.Forms.PictureBox
        Me.SFD = New System.Windows.Forms.SaveFileDialog
        Me.OFD = New System.Windows.Forms.OpenFileDialog
        Me.MenuStrip1.SuspendLayout()
        CType(Me.Pic2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        '新規ゲームNToolStripMenuItem
        '
        Me.新規ゲームNToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.新規ゲームNToolStripMenuItem1, Me.ToolStripMenuItem1, Me.げーむのやり直しRToolStripMenuItem, Me.ゲームの保存SToolStripMenuItem, Me.保存したゲームを開くOToolStripMenuItem, Me.ToolStripMenuItem2, Me.終了XToolStripMenuItem})
        Me.新規ゲームNToolStripMenuItem.Name = "新規ゲームNToolStripMenuItem"
        Me.新規ゲームNToolStripMenuItem.Size = New System.Drawing.Size(75, 22)
        Me.新規ゲームNToolStripMenuItem.Text = "ゲーム(&G)"
        '
        '新規ゲームNToolStripMenuItem1
        '
        Me.新規ゲームNToolStripMenuItem1.Name = "新規ゲームNToolStripMenuItem1"
        Me.新規ゲームNToolStripMenuItem1.ShortcutKeys = System.Windows.Forms.Keys.F2
        Me.新規ゲームNToolStripMenuItem1.Size = New System.Drawing.Size(263, 22)
        Me.新規ゲームNToolStripMenuItem1.Text = "新規ゲーム(&N)"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(260, 6)
        '
        'げーむのやり直しRToolStripMenuItem
        '
        Me.げーむのやり直しRToolStripMenuItem.Name = "げーむのやり直しRToolStripMenuItem"
        Me.げーむのやり直しRToolStripMenuItem.Size = New System.Drawing.Size(263, 22)
        Me.げーむのやり直しRToolStripMenuItem.Text = "ゲームのやり直し(&R)"
        '
        'ゲームの保存SToolStripMenuItem
        '
        Me.ゲームの保存SToolStripMenuItem.Name = "ゲームの保存SToolStripMenuItem"
        Me.ゲームの保存SToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.ゲームの保存SToolStripMenuItem.Size = New System.Drawing.Size(263, 22)
        Me.ゲームの保存SToolStripMenuItem.Text = "ゲームの保存(&S)"
        '
        '保存したゲームを開くOToolStripMenuItem
        '
        Me.保存したゲームを開くOToolStripMenuItem.Name = "保存したゲームを開くOToolStripMenuItem"
        Me.保存したゲームを開くOToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.O), System.Windows.Forms.Keys)
        Me.保存したゲームを開くOToolStripMenuItem.Size = New System.Drawing.Size(263, 22)
        Me.保存したゲームを開くOToolStripMenuItem.Text = "保存したゲームを開く(&O)"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(260, 6)
        '
        '終了XToolStripMenuItem
        '
        Me.終了XToolStripMenuItem.Name = "終了XToolStripMenuItem"
        Me.終了XToolStripMenuItem.Size = New System.Drawing.Size(263, 22)
        Me.終了XToolStripMenuItem.Text = "終了(&X)"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.新規ゲームNToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(437, 26)
        Me.MenuStrip1.TabIndex = 45
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'btnDone
        '
        Me.btnDone.Location = New System.Drawing.Point(230, 307)
        Me.btnDone.Name = "btnDone"
        Me.btnDone.Size = New System.Drawing.Size(77, 26)
        Me.btnDone.TabIndex = 46
        Me.btnDone.Text = "完成！！"
        Me.btnDone.UseVisualStyleBackColor = True
        '
        'Pic2
        '
        Me.Pic2.Image = My.Resources.Resources.MICPN2
        Me.Pic2.Location = New System.Drawing.Point(89, 164)
        Me.Pic2.Name = "Pic2"
        Me.Pic2.Size = New System.Drawing.Size(32, 32)
        Me.Pic2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Pic2.TabIndex = 50
        Me.Pic2.TabStop = False
        Me.Pic2.Visible = False
        '
        'Pic1
        '
        Me.Pic1.Image = My.Resources.Resources.COCKTAIL
        Me.Pic1.Location = New System.Drawing.Point(43, 164)
        Me.Pic1.Name = "Pic1"
        Me.Pic1.Size = New System.Drawing.Size(32, 32)
        Me.Pic1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Pic1.TabIndex = 49
        Me.Pic1.TabStop = False
        Me.Pic1.Visible = False
        '
        'Pic3
        '
        Me.Pic3.Image = My.Resources.Resources.COCKTAIL
        Me.Pic3.Location = New System.Drawing.Point(138, 164)
        Me.Pic3.Name = "Pic3"
        Me.Pic3.Size = New System.Drawing.Size(32, 32)
        Me.Pic3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Pic3.TabIndex = 51
        Me.Pic3.TabStop = False
        Me.Pic3.Visible = False
        '
        'Pic5
        '
        Me.Pic5.Image = My.Resources.Resources.COCKTAIL
        Me.Pic5.Location = New System.Drawing.Point(244, 164)
        Me.Pic5.Name = "Pic5"
        Me.Pic5.Size = New System.Drawing.Size(32, 32)
        Me.Pic5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Pic5.TabIndex = 52
        Me.Pic5.TabStop = False
        Me.Pic5.Visible = False
        '
        'Pic4
        '
        Me.Pic4.Image = My.Resources.Resources.MICPN2
        Me.Pic4.Location = New System.Drawing.Point(184, 164)
        Me.Pic4.Name = "Pic4"
        Me.Pic4.Size = New System.Drawing.Size(32, 32)
        Me.Pic4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Pic4.TabIndex = 53
        Me.Pic4.TabStop = False
        Me.Pic4.Visible = False
        '
        'OFD
        '
        Me.OFD.DefaultExt = "*.np2"
        Me.OFD.FileName = "OpenFileDialog1"
        Me.OFD.Filter = "ナンプレファイル(*.np2)|*.np2"
        Me.OFD.Title = "保存したファイルを開く"
        '
        'frmNumPla1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(437, 345)
        Me.Controls.Add(Me.Pic4)
        Me.Controls.Add(Me.Pic5)
        Me.Controls.Add(Me.Pic3)
        Me.Controls.Add(Me.Pic2)
        Me.Controls.Add(Me.Pic1)
        Me.Controls.Add(Me.btnDone)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmNumPla1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ナンプレ２"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        CType(Me.Pic2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pic1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pic3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pic5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pic4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents 新規ゲームNToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 新規ゲームNToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents げーむのやり直しRToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ゲームの保存SToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 保存したゲームを開くOToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 終了XToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents btnDone As System.Windows.Forms.Button
    Friend WithEvents Pic1 As System.Windows.Forms.PictureBox
    Friend WithEvents Pic2 As System.Windows.Forms.PictureBox
    Friend WithEvents Pic3 As System.Windows.Forms.PictureBox
    Friend WithEvents Pic5 As System.Windows.Forms.PictureBox
    Friend WithEvents Pic4 As System.Windows.Forms.PictureBox
    Friend WithEvents SFD As System.Windows.Forms.SaveFileDialog
    Friend WithEvents OFD As System.Windows.Forms.OpenFileDialog

End Class

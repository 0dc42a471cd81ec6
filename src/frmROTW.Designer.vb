<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmROTW
    Inherits System.Windows.Forms.Form

    'Форма переопределяет dispose для очистки списка компонентов.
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

    'Является обязательной для конструктора форм Windows Forms
    Private components As System.ComponentModel.IContainer

    'Примечание: следующая процедура является обязательной для конструктора форм Windows Forms
    'Для ее изменения используйте конструктор форм Windows Form.  
    'Не изменяйте ее в редакторе исходного кода.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lvReplays = New System.Windows.Forms.ListView()
        Me.ssStatus = New System.Windows.Forms.StatusStrip()
        Me.lblROTWStage = New System.Windows.Forms.ToolStripStatusLabel()
        Me.LayoutMain = New System.Windows.Forms.TableLayoutPanel()
        Me.picToday = New System.Windows.Forms.PictureBox()
        Me.ssStatus.SuspendLayout()
        Me.LayoutMain.SuspendLayout()
        CType(Me.picToday, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lvReplays
        '
        Me.lvReplays.AllowColumnReorder = True
        Me.lvReplays.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvReplays.Location = New System.Drawing.Point(3, 33)
        Me.lvReplays.Name = "lvReplays"
        Me.lvReplays.ShowItemToolTips = True
        Me.lvReplays.Size = New System.Drawing.Size(907, 281)
        Me.lvReplays.TabIndex = 0
        Me.lvReplays.UseCompatibleStateImageBehavior = False
        Me.lvReplays.View = System.Windows.Forms.View.Tile
        '
        'ssStatus
        '
        Me.ssStatus.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblROTWStage})
        Me.ssStatus.Location = New System.Drawing.Point(0, 564)
        Me.ssStatus.Name = "ssStatus"
        Me.ssStatus.Size = New System.Drawing.Size(913, 22)
        Me.ssStatus.TabIndex = 1
        Me.ssStatus.Text = "StatusStrip1"
        '
        'lblROTWStage
        '
        Me.lblROTWStage.Name = "lblROTWStage"
        Me.lblROTWStage.Size = New System.Drawing.Size(119, 17)
        Me.lblROTWStage.Text = "Этап реплея недели:"
        '
        'LayoutMain
        '
        Me.LayoutMain.ColumnCount = 1
        Me.LayoutMain.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.LayoutMain.Controls.Add(Me.lvReplays, 0, 1)
        Me.LayoutMain.Controls.Add(Me.picToday, 0, 0)
        Me.LayoutMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutMain.Location = New System.Drawing.Point(0, 0)
        Me.LayoutMain.Name = "LayoutMain"
        Me.LayoutMain.RowCount = 3
        Me.LayoutMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.LayoutMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 53.74532!))
        Me.LayoutMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 46.25468!))
        Me.LayoutMain.Size = New System.Drawing.Size(913, 564)
        Me.LayoutMain.TabIndex = 2
        '
        'picToday
        '
        Me.picToday.Dock = System.Windows.Forms.DockStyle.Fill
        Me.picToday.Location = New System.Drawing.Point(3, 3)
        Me.picToday.Name = "picToday"
        Me.picToday.Size = New System.Drawing.Size(907, 24)
        Me.picToday.TabIndex = 1
        Me.picToday.TabStop = False
        '
        'frmROTW
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(913, 586)
        Me.Controls.Add(Me.LayoutMain)
        Me.Controls.Add(Me.ssStatus)
        Me.DoubleBuffered = True
        Me.Name = "frmROTW"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Replays of the Week"
        Me.ssStatus.ResumeLayout(False)
        Me.ssStatus.PerformLayout()
        Me.LayoutMain.ResumeLayout(False)
        CType(Me.picToday, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lvReplays As System.Windows.Forms.ListView
    Friend WithEvents ssStatus As System.Windows.Forms.StatusStrip
    Friend WithEvents lblROTWStage As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents LayoutMain As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents picToday As System.Windows.Forms.PictureBox
End Class

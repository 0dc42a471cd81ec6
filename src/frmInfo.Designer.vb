<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmInfo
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmInfo))
        Me.picMap = New System.Windows.Forms.PictureBox()
        Me.cmdClose = New System.Windows.Forms.Button()
        Me.gbInfo = New System.Windows.Forms.GroupBox()
        Me.lvInfo = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.gbMap = New System.Windows.Forms.GroupBox()
        Me.lblMapName = New System.Windows.Forms.Label()
        Me.cmdDelete = New System.Windows.Forms.Button()
        Me.cmdPlayReplay = New System.Windows.Forms.Button()
        Me.cmdCopy = New System.Windows.Forms.Button()
        CType(Me.picMap, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbInfo.SuspendLayout()
        Me.gbMap.SuspendLayout()
        Me.SuspendLayout()
        '
        'picMap
        '
        Me.picMap.Image = My.Resources.Resources.NoMapImage
        Me.picMap.Location = New System.Drawing.Point(9, 40)
        Me.picMap.Name = "picMap"
        Me.picMap.Size = New System.Drawing.Size(150, 150)
        Me.picMap.TabIndex = 0
        Me.picMap.TabStop = False
        '
        'cmdClose
        '
        Me.cmdClose.Location = New System.Drawing.Point(8, 360)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(152, 24)
        Me.cmdClose.TabIndex = 16
        Me.cmdClose.Text = "Закрыть"
        Me.cmdClose.UseVisualStyleBackColor = True
        '
        'gbInfo
        '
        Me.gbInfo.BackColor = System.Drawing.Color.Transparent
        Me.gbInfo.Controls.Add(Me.lvInfo)
        Me.gbInfo.Location = New System.Drawing.Point(184, 0)
        Me.gbInfo.Name = "gbInfo"
        Me.gbInfo.Size = New System.Drawing.Size(432, 392)
        Me.gbInfo.TabIndex = 0
        Me.gbInfo.TabStop = False
        '
        'lvInfo
        '
        Me.lvInfo.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2})
        Me.lvInfo.FullRowSelect = True
        Me.lvInfo.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.lvInfo.Location = New System.Drawing.Point(8, 16)
        Me.lvInfo.Name = "lvInfo"
        Me.lvInfo.Size = New System.Drawing.Size(416, 368)
        Me.lvInfo.TabIndex = 0
        Me.lvInfo.UseCompatibleStateImageBehavior = False
        Me.lvInfo.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Width = 194
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Width = 194
        '
        'gbMap
        '
        Me.gbMap.BackColor = System.Drawing.Color.Transparent
        Me.gbMap.Controls.Add(Me.lblMapName)
        Me.gbMap.Controls.Add(Me.picMap)
        Me.gbMap.Controls.Add(Me.cmdDelete)
        Me.gbMap.Controls.Add(Me.cmdPlayReplay)
        Me.gbMap.Controls.Add(Me.cmdCopy)
        Me.gbMap.Controls.Add(Me.cmdClose)
        Me.gbMap.Location = New System.Drawing.Point(8, 0)
        Me.gbMap.Name = "gbMap"
        Me.gbMap.Size = New System.Drawing.Size(168, 392)
        Me.gbMap.TabIndex = 16
        Me.gbMap.TabStop = False
        '
        'lblMapName
        '
        Me.lblMapName.AutoEllipsis = True
        Me.lblMapName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lblMapName.Image = My.Resources.Resources.MenuItemTitle_Small
        Me.lblMapName.Location = New System.Drawing.Point(8, 16)
        Me.lblMapName.Name = "lblMapName"
        Me.lblMapName.Size = New System.Drawing.Size(152, 20)
        Me.lblMapName.TabIndex = 17
        Me.lblMapName.Text = "Killing Fields"
        Me.lblMapName.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblMapName.UseMnemonic = False
        '
        'cmdDelete
        '
        Me.cmdDelete.Image = CType(resources.GetObject("cmdDelete.Image"), System.Drawing.Image)
        Me.cmdDelete.Location = New System.Drawing.Point(8, 232)
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.Size = New System.Drawing.Size(152, 24)
        Me.cmdDelete.TabIndex = 16
        Me.cmdDelete.Text = "Удалить"
        Me.cmdDelete.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdDelete.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdDelete.UseVisualStyleBackColor = True
        '
        'cmdPlayReplay
        '
        Me.cmdPlayReplay.Image = CType(resources.GetObject("cmdPlayReplay.Image"), System.Drawing.Image)
        Me.cmdPlayReplay.Location = New System.Drawing.Point(8, 200)
        Me.cmdPlayReplay.Name = "cmdPlayReplay"
        Me.cmdPlayReplay.Size = New System.Drawing.Size(152, 24)
        Me.cmdPlayReplay.TabIndex = 16
        Me.cmdPlayReplay.Text = "Просмотреть"
        Me.cmdPlayReplay.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdPlayReplay.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdPlayReplay.UseVisualStyleBackColor = True
        '
        'cmdCopy
        '
        Me.cmdCopy.Enabled = False
        Me.cmdCopy.Location = New System.Drawing.Point(8, 328)
        Me.cmdCopy.Name = "cmdCopy"
        Me.cmdCopy.Size = New System.Drawing.Size(152, 24)
        Me.cmdCopy.TabIndex = 16
        Me.cmdCopy.Text = "Копировать выделенное"
        Me.cmdCopy.UseVisualStyleBackColor = True
        '
        'frmInfo
        '
        Me.AllowDrop = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(624, 397)
        Me.Controls.Add(Me.gbMap)
        Me.Controls.Add(Me.gbInfo)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmInfo"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Информация о реплее"
        CType(Me.picMap, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbInfo.ResumeLayout(False)
        Me.gbMap.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents picMap As System.Windows.Forms.PictureBox
    Friend WithEvents cmdClose As System.Windows.Forms.Button
    Friend WithEvents gbInfo As System.Windows.Forms.GroupBox
    Friend WithEvents gbMap As System.Windows.Forms.GroupBox
    Friend WithEvents lblMapName As System.Windows.Forms.Label
    Friend WithEvents cmdCopy As System.Windows.Forms.Button
    Friend WithEvents cmdPlayReplay As System.Windows.Forms.Button
    Friend WithEvents cmdDelete As System.Windows.Forms.Button
    Friend WithEvents lvInfo As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Scaner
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Scaner))
        Me.ListBoxSearch = New System.Windows.Forms.ListBox()
        Me.LabelVersion = New System.Windows.Forms.Label()
        Me.LabelCopy = New System.Windows.Forms.Label()
        Me.ButtonLog = New System.Windows.Forms.Button()
        Me.LabelSearch = New System.Windows.Forms.Label()
        Me.ButtonSearch = New System.Windows.Forms.Button()
        Me.FolderBrowserDialog = New System.Windows.Forms.FolderBrowserDialog()
        Me.SaveFileDialog = New System.Windows.Forms.SaveFileDialog()
        Me.Base = New System.Windows.Forms.TextBox()
        Me.LinkDonate = New System.Windows.Forms.LinkLabel()
        Me.LabelBase = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'ListBoxSearch
        '
        Me.ListBoxSearch.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.ListBoxSearch.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ListBoxSearch.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.ListBoxSearch.ForeColor = System.Drawing.Color.DarkRed
        Me.ListBoxSearch.FormattingEnabled = True
        Me.ListBoxSearch.Location = New System.Drawing.Point(12, 12)
        Me.ListBoxSearch.Name = "ListBoxSearch"
        Me.ListBoxSearch.Size = New System.Drawing.Size(524, 314)
        Me.ListBoxSearch.TabIndex = 1
        '
        'LabelVersion
        '
        Me.LabelVersion.AutoSize = True
        Me.LabelVersion.BackColor = System.Drawing.Color.Transparent
        Me.LabelVersion.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelVersion.ForeColor = System.Drawing.Color.LightGray
        Me.LabelVersion.Location = New System.Drawing.Point(12, 395)
        Me.LabelVersion.Name = "LabelVersion"
        Me.LabelVersion.Size = New System.Drawing.Size(107, 13)
        Me.LabelVersion.TabIndex = 12
        Me.LabelVersion.Text = "текущая версия 1.2"
        '
        'LabelCopy
        '
        Me.LabelCopy.AutoSize = True
        Me.LabelCopy.BackColor = System.Drawing.Color.Transparent
        Me.LabelCopy.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCopy.ForeColor = System.Drawing.Color.LightGray
        Me.LabelCopy.Location = New System.Drawing.Point(439, 395)
        Me.LabelCopy.Name = "LabelCopy"
        Me.LabelCopy.Size = New System.Drawing.Size(97, 13)
        Me.LabelCopy.TabIndex = 11
        Me.LabelCopy.Text = "2014 © Смирнов А."
        '
        'ButtonLog
        '
        Me.ButtonLog.BackgroundImage = CType(resources.GetObject("ButtonLog.BackgroundImage"), System.Drawing.Image)
        Me.ButtonLog.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ButtonLog.Location = New System.Drawing.Point(12, 362)
        Me.ButtonLog.Name = "ButtonLog"
        Me.ButtonLog.Size = New System.Drawing.Size(115, 22)
        Me.ButtonLog.TabIndex = 9
        Me.ButtonLog.Text = "Сохранить список"
        Me.ButtonLog.UseVisualStyleBackColor = True
        '
        'LabelSearch
        '
        Me.LabelSearch.BackColor = System.Drawing.Color.Transparent
        Me.LabelSearch.Location = New System.Drawing.Point(142, 339)
        Me.LabelSearch.Name = "LabelSearch"
        Me.LabelSearch.Size = New System.Drawing.Size(394, 13)
        Me.LabelSearch.TabIndex = 8
        Me.LabelSearch.Text = "Пожалуйста, нажмите ""Поиск""!"
        '
        'ButtonSearch
        '
        Me.ButtonSearch.BackgroundImage = CType(resources.GetObject("ButtonSearch.BackgroundImage"), System.Drawing.Image)
        Me.ButtonSearch.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ButtonSearch.Location = New System.Drawing.Point(12, 334)
        Me.ButtonSearch.Name = "ButtonSearch"
        Me.ButtonSearch.Size = New System.Drawing.Size(115, 22)
        Me.ButtonSearch.TabIndex = 7
        Me.ButtonSearch.Text = "Поиск"
        Me.ButtonSearch.UseVisualStyleBackColor = True
        '
        'Base
        '
        Me.Base.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Base.Location = New System.Drawing.Point(542, 12)
        Me.Base.Multiline = True
        Me.Base.Name = "Base"
        Me.Base.Size = New System.Drawing.Size(10, 316)
        Me.Base.TabIndex = 13
        Me.Base.Visible = False
        '
        'LinkDonate
        '
        Me.LinkDonate.ActiveLinkColor = System.Drawing.Color.Silver
        Me.LinkDonate.AutoSize = True
        Me.LinkDonate.BackColor = System.Drawing.Color.Transparent
        Me.LinkDonate.DisabledLinkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.LinkDonate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.LinkDonate.LinkColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.LinkDonate.Location = New System.Drawing.Point(206, 365)
        Me.LinkDonate.Name = "LinkDonate"
        Me.LinkDonate.Size = New System.Drawing.Size(166, 16)
        Me.LinkDonate.TabIndex = 14
        Me.LinkDonate.TabStop = True
        Me.LinkDonate.Text = "ПОДДЕРЖИ АВТОРА!"
        Me.LinkDonate.VisitedLinkColor = System.Drawing.Color.Silver
        '
        'LabelBase
        '
        Me.LabelBase.AutoSize = True
        Me.LabelBase.BackColor = System.Drawing.Color.Transparent
        Me.LabelBase.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelBase.ForeColor = System.Drawing.Color.LightGray
        Me.LabelBase.Location = New System.Drawing.Point(224, 395)
        Me.LabelBase.Name = "LabelBase"
        Me.LabelBase.Size = New System.Drawing.Size(130, 13)
        Me.LabelBase.TabIndex = 15
        Me.LabelBase.Text = "база: 262141 зловредов"
        '
        'Scaner
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = New System.Drawing.Size(549, 417)
        Me.Controls.Add(Me.LabelBase)
        Me.Controls.Add(Me.LinkDonate)
        Me.Controls.Add(Me.Base)
        Me.Controls.Add(Me.LabelVersion)
        Me.Controls.Add(Me.LabelCopy)
        Me.Controls.Add(Me.ButtonLog)
        Me.Controls.Add(Me.LabelSearch)
        Me.Controls.Add(Me.ButtonSearch)
        Me.Controls.Add(Me.ListBoxSearch)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "Scaner"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "BacillusFileSearcher"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ListBoxSearch As System.Windows.Forms.ListBox
    Friend WithEvents LabelVersion As System.Windows.Forms.Label
    Friend WithEvents LabelCopy As System.Windows.Forms.Label
    Friend WithEvents ButtonLog As System.Windows.Forms.Button
    Friend WithEvents LabelSearch As System.Windows.Forms.Label
    Friend WithEvents ButtonSearch As System.Windows.Forms.Button
    Friend WithEvents FolderBrowserDialog As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents SaveFileDialog As System.Windows.Forms.SaveFileDialog
    Friend WithEvents Base As System.Windows.Forms.TextBox
    Friend WithEvents LinkDonate As System.Windows.Forms.LinkLabel
    Friend WithEvents LabelBase As System.Windows.Forms.Label

End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AutoDetect
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AutoDetect))
        Me.WarrantyImage = New System.Windows.Forms.PictureBox()
        Me.CommunityImage = New System.Windows.Forms.PictureBox()
        Me.ProductImage = New System.Windows.Forms.PictureBox()
        Me.ContactImage = New System.Windows.Forms.PictureBox()
        Me.DownloadImage = New System.Windows.Forms.PictureBox()
        Me.Logo = New System.Windows.Forms.PictureBox()
        Me.OSText = New System.Windows.Forms.Label()
        Me.IdentText = New System.Windows.Forms.Label()
        Me.ProductText = New System.Windows.Forms.Label()
        Me.OSData = New System.Windows.Forms.Label()
        Me.ProductData = New System.Windows.Forms.Label()
        Me.IdentnumberData = New System.Windows.Forms.Label()
        Me.MainFrame = New System.Windows.Forms.PictureBox()
        CType(Me.WarrantyImage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CommunityImage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ProductImage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ContactImage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DownloadImage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Logo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MainFrame, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'WarrantyImage
        '
        Me.WarrantyImage.BackColor = System.Drawing.Color.Transparent
        Me.WarrantyImage.BackgroundImage = CType(resources.GetObject("WarrantyImage.BackgroundImage"), System.Drawing.Image)
        Me.WarrantyImage.Cursor = System.Windows.Forms.Cursors.Hand
        Me.WarrantyImage.Location = New System.Drawing.Point(517, 148)
        Me.WarrantyImage.Name = "WarrantyImage"
        Me.WarrantyImage.Size = New System.Drawing.Size(133, 50)
        Me.WarrantyImage.TabIndex = 25
        Me.WarrantyImage.TabStop = False
        '
        'CommunityImage
        '
        Me.CommunityImage.BackColor = System.Drawing.Color.Transparent
        Me.CommunityImage.BackgroundImage = CType(resources.GetObject("CommunityImage.BackgroundImage"), System.Drawing.Image)
        Me.CommunityImage.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CommunityImage.Location = New System.Drawing.Point(387, 148)
        Me.CommunityImage.Name = "CommunityImage"
        Me.CommunityImage.Size = New System.Drawing.Size(132, 50)
        Me.CommunityImage.TabIndex = 24
        Me.CommunityImage.TabStop = False
        '
        'ProductImage
        '
        Me.ProductImage.BackColor = System.Drawing.Color.Transparent
        Me.ProductImage.BackgroundImage = CType(resources.GetObject("ProductImage.BackgroundImage"), System.Drawing.Image)
        Me.ProductImage.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ProductImage.Location = New System.Drawing.Point(246, 148)
        Me.ProductImage.Name = "ProductImage"
        Me.ProductImage.Size = New System.Drawing.Size(139, 50)
        Me.ProductImage.TabIndex = 23
        Me.ProductImage.TabStop = False
        '
        'ContactImage
        '
        Me.ContactImage.BackgroundImage = CType(resources.GetObject("ContactImage.BackgroundImage"), System.Drawing.Image)
        Me.ContactImage.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ContactImage.Location = New System.Drawing.Point(132, 148)
        Me.ContactImage.Name = "ContactImage"
        Me.ContactImage.Size = New System.Drawing.Size(117, 50)
        Me.ContactImage.TabIndex = 22
        Me.ContactImage.TabStop = False
        '
        'DownloadImage
        '
        Me.DownloadImage.BackgroundImage = CType(resources.GetObject("DownloadImage.BackgroundImage"), System.Drawing.Image)
        Me.DownloadImage.Cursor = System.Windows.Forms.Cursors.Hand
        Me.DownloadImage.Location = New System.Drawing.Point(-2, 148)
        Me.DownloadImage.Name = "DownloadImage"
        Me.DownloadImage.Size = New System.Drawing.Size(133, 50)
        Me.DownloadImage.TabIndex = 21
        Me.DownloadImage.TabStop = False
        '
        'Logo
        '
        Me.Logo.BackColor = System.Drawing.Color.White
        Me.Logo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Logo.Image = CType(resources.GetObject("Logo.Image"), System.Drawing.Image)
        Me.Logo.Location = New System.Drawing.Point(527, 1)
        Me.Logo.Name = "Logo"
        Me.Logo.Size = New System.Drawing.Size(122, 58)
        Me.Logo.TabIndex = 13
        Me.Logo.TabStop = False
        '
        'OSText
        '
        Me.OSText.AutoSize = True
        Me.OSText.BackColor = System.Drawing.Color.Transparent
        Me.OSText.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OSText.Location = New System.Drawing.Point(11, 273)
        Me.OSText.MinimumSize = New System.Drawing.Size(120, 0)
        Me.OSText.Name = "OSText"
        Me.OSText.Size = New System.Drawing.Size(120, 17)
        Me.OSText.TabIndex = 20
        '
        'IdentText
        '
        Me.IdentText.AutoSize = True
        Me.IdentText.BackColor = System.Drawing.Color.Transparent
        Me.IdentText.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IdentText.Location = New System.Drawing.Point(11, 237)
        Me.IdentText.MinimumSize = New System.Drawing.Size(120, 0)
        Me.IdentText.Name = "IdentText"
        Me.IdentText.Size = New System.Drawing.Size(120, 17)
        Me.IdentText.TabIndex = 19
        '
        'ProductText
        '
        Me.ProductText.AutoSize = True
        Me.ProductText.BackColor = System.Drawing.Color.Transparent
        Me.ProductText.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ProductText.Location = New System.Drawing.Point(11, 204)
        Me.ProductText.MinimumSize = New System.Drawing.Size(120, 0)
        Me.ProductText.Name = "ProductText"
        Me.ProductText.Size = New System.Drawing.Size(120, 17)
        Me.ProductText.TabIndex = 18
        '
        'OSData
        '
        Me.OSData.AutoSize = True
        Me.OSData.BackColor = System.Drawing.Color.Transparent
        Me.OSData.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OSData.Location = New System.Drawing.Point(179, 273)
        Me.OSData.MinimumSize = New System.Drawing.Size(120, 0)
        Me.OSData.Name = "OSData"
        Me.OSData.Size = New System.Drawing.Size(120, 17)
        Me.OSData.TabIndex = 17
        '
        'ProductData
        '
        Me.ProductData.AutoSize = True
        Me.ProductData.BackColor = System.Drawing.Color.Transparent
        Me.ProductData.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ProductData.Location = New System.Drawing.Point(179, 204)
        Me.ProductData.MinimumSize = New System.Drawing.Size(120, 0)
        Me.ProductData.Name = "ProductData"
        Me.ProductData.Size = New System.Drawing.Size(120, 17)
        Me.ProductData.TabIndex = 16
        '
        'IdentnumberData
        '
        Me.IdentnumberData.AutoSize = True
        Me.IdentnumberData.BackColor = System.Drawing.Color.Transparent
        Me.IdentnumberData.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IdentnumberData.Location = New System.Drawing.Point(179, 237)
        Me.IdentnumberData.MinimumSize = New System.Drawing.Size(120, 0)
        Me.IdentnumberData.Name = "IdentnumberData"
        Me.IdentnumberData.Size = New System.Drawing.Size(120, 17)
        Me.IdentnumberData.TabIndex = 15
        '
        'MainFrame
        '
        Me.MainFrame.Image = CType(resources.GetObject("MainFrame.Image"), System.Drawing.Image)
        Me.MainFrame.Location = New System.Drawing.Point(-17, -14)
        Me.MainFrame.Name = "MainFrame"
        Me.MainFrame.Size = New System.Drawing.Size(813, 227)
        Me.MainFrame.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.MainFrame.TabIndex = 14
        Me.MainFrame.TabStop = False
        '
        'AutoDetect
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(651, 300)
        Me.Controls.Add(Me.WarrantyImage)
        Me.Controls.Add(Me.CommunityImage)
        Me.Controls.Add(Me.ProductImage)
        Me.Controls.Add(Me.ContactImage)
        Me.Controls.Add(Me.DownloadImage)
        Me.Controls.Add(Me.Logo)
        Me.Controls.Add(Me.OSText)
        Me.Controls.Add(Me.IdentText)
        Me.Controls.Add(Me.ProductText)
        Me.Controls.Add(Me.OSData)
        Me.Controls.Add(Me.ProductData)
        Me.Controls.Add(Me.IdentnumberData)
        Me.Controls.Add(Me.MainFrame)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "AutoDetect"
        Me.Text = "AutoDetect"
        CType(Me.WarrantyImage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CommunityImage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ProductImage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ContactImage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DownloadImage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Logo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MainFrame, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents WarrantyImage As System.Windows.Forms.PictureBox
    Friend WithEvents CommunityImage As System.Windows.Forms.PictureBox
    Friend WithEvents ProductImage As System.Windows.Forms.PictureBox
    Friend WithEvents ContactImage As System.Windows.Forms.PictureBox
    Friend WithEvents DownloadImage As System.Windows.Forms.PictureBox
    Friend WithEvents Logo As System.Windows.Forms.PictureBox
    Friend WithEvents OSText As System.Windows.Forms.Label
    Friend WithEvents IdentText As System.Windows.Forms.Label
    Friend WithEvents ProductText As System.Windows.Forms.Label
    Friend WithEvents OSData As System.Windows.Forms.Label
    Friend WithEvents ProductData As System.Windows.Forms.Label
    Friend WithEvents IdentnumberData As System.Windows.Forms.Label
    Friend WithEvents MainFrame As System.Windows.Forms.PictureBox
End Class

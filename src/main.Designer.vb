Partial Class main
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents B12 As OpenNETCF.Windows.Forms.ButtonEx
    Friend WithEvents B11 As OpenNETCF.Windows.Forms.ButtonEx
    Friend WithEvents B10 As OpenNETCF.Windows.Forms.ButtonEx
    Friend WithEvents B9 As OpenNETCF.Windows.Forms.ButtonEx
    Friend WithEvents B8 As OpenNETCF.Windows.Forms.ButtonEx
    Friend WithEvents B7 As OpenNETCF.Windows.Forms.ButtonEx
    Friend WithEvents B6 As OpenNETCF.Windows.Forms.ButtonEx
    Friend WithEvents B5 As OpenNETCF.Windows.Forms.ButtonEx
    Friend WithEvents B4 As OpenNETCF.Windows.Forms.ButtonEx
    Friend WithEvents B3 As OpenNETCF.Windows.Forms.ButtonEx
    Friend WithEvents B2 As OpenNETCF.Windows.Forms.ButtonEx
    Friend WithEvents B1 As OpenNETCF.Windows.Forms.ButtonEx
    Friend WithEvents B24 As OpenNETCF.Windows.Forms.ButtonEx
    Friend WithEvents B23 As OpenNETCF.Windows.Forms.ButtonEx
    Friend WithEvents B22 As OpenNETCF.Windows.Forms.ButtonEx
    Friend WithEvents B20 As OpenNETCF.Windows.Forms.ButtonEx
    Friend WithEvents B16 As OpenNETCF.Windows.Forms.ButtonEx
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem5 As System.Windows.Forms.MenuItem
    Friend WithEvents LinkLabel1 As OpenNETCF.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel2 As OpenNETCF.Windows.Forms.LinkLabel
    Friend WithEvents B15 As OpenNETCF.Windows.Forms.ButtonEx
    Friend WithEvents B14 As OpenNETCF.Windows.Forms.ButtonEx
    Friend WithEvents B13 As OpenNETCF.Windows.Forms.ButtonEx
    Friend WithEvents B21 As OpenNETCF.Windows.Forms.ButtonEx
    Friend WithEvents B19 As OpenNETCF.Windows.Forms.ButtonEx
    Friend WithEvents B18 As OpenNETCF.Windows.Forms.ButtonEx
    Friend WithEvents B17 As OpenNETCF.Windows.Forms.ButtonEx
    Friend WithEvents LinkLabel3 As OpenNETCF.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel4 As OpenNETCF.Windows.Forms.LinkLabel
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(main))
        Me.MainMenu1 = New System.Windows.Forms.MainMenu
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.MenuItem3 = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.MenuItem5 = New System.Windows.Forms.MenuItem
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.LinkLabel2 = New OpenNETCF.Windows.Forms.LinkLabel
        Me.LinkLabel1 = New OpenNETCF.Windows.Forms.LinkLabel
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.B12 = New OpenNETCF.Windows.Forms.ButtonEx
        Me.B11 = New OpenNETCF.Windows.Forms.ButtonEx
        Me.B10 = New OpenNETCF.Windows.Forms.ButtonEx
        Me.B9 = New OpenNETCF.Windows.Forms.ButtonEx
        Me.B8 = New OpenNETCF.Windows.Forms.ButtonEx
        Me.B7 = New OpenNETCF.Windows.Forms.ButtonEx
        Me.B6 = New OpenNETCF.Windows.Forms.ButtonEx
        Me.B5 = New OpenNETCF.Windows.Forms.ButtonEx
        Me.B4 = New OpenNETCF.Windows.Forms.ButtonEx
        Me.B3 = New OpenNETCF.Windows.Forms.ButtonEx
        Me.B2 = New OpenNETCF.Windows.Forms.ButtonEx
        Me.B1 = New OpenNETCF.Windows.Forms.ButtonEx
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.LinkLabel4 = New OpenNETCF.Windows.Forms.LinkLabel
        Me.LinkLabel3 = New OpenNETCF.Windows.Forms.LinkLabel
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.B24 = New OpenNETCF.Windows.Forms.ButtonEx
        Me.B23 = New OpenNETCF.Windows.Forms.ButtonEx
        Me.B22 = New OpenNETCF.Windows.Forms.ButtonEx
        Me.B16 = New OpenNETCF.Windows.Forms.ButtonEx
        Me.B15 = New OpenNETCF.Windows.Forms.ButtonEx
        Me.B14 = New OpenNETCF.Windows.Forms.ButtonEx
        Me.B13 = New OpenNETCF.Windows.Forms.ButtonEx
        Me.B21 = New OpenNETCF.Windows.Forms.ButtonEx
        Me.B20 = New OpenNETCF.Windows.Forms.ButtonEx
        Me.B19 = New OpenNETCF.Windows.Forms.ButtonEx
        Me.B18 = New OpenNETCF.Windows.Forms.ButtonEx
        Me.B17 = New OpenNETCF.Windows.Forms.ButtonEx
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.Add(Me.MenuItem1)
        '
        'MenuItem1
        '
        Me.MenuItem1.MenuItems.Add(Me.MenuItem3)
        Me.MenuItem1.MenuItems.Add(Me.MenuItem2)
        Me.MenuItem1.MenuItems.Add(Me.MenuItem5)
        Me.MenuItem1.Text = "Menu"
        '
        'MenuItem3
        '
        Me.MenuItem3.Text = "Exit"
        '
        'MenuItem2
        '
        Me.MenuItem2.Text = "Show Cursor"
        '
        'MenuItem5
        '
        Me.MenuItem5.Text = "Disable MUI"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(240, 272)
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.LinkLabel2)
        Me.TabPage1.Controls.Add(Me.LinkLabel1)
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.B12)
        Me.TabPage1.Controls.Add(Me.B11)
        Me.TabPage1.Controls.Add(Me.B10)
        Me.TabPage1.Controls.Add(Me.B9)
        Me.TabPage1.Controls.Add(Me.B8)
        Me.TabPage1.Controls.Add(Me.B7)
        Me.TabPage1.Controls.Add(Me.B6)
        Me.TabPage1.Controls.Add(Me.B5)
        Me.TabPage1.Controls.Add(Me.B4)
        Me.TabPage1.Controls.Add(Me.B3)
        Me.TabPage1.Controls.Add(Me.B2)
        Me.TabPage1.Controls.Add(Me.B1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 4)
        Me.TabPage1.Size = New System.Drawing.Size(232, 246)
        Me.TabPage1.Text = "Page 1"
        '
        'LinkLabel2
        '
        Me.LinkLabel2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline)
        Me.LinkLabel2.Location = New System.Drawing.Point(64, 224)
        Me.LinkLabel2.Size = New System.Drawing.Size(120, 17)
        Me.LinkLabel2.Text = "Tweaks2K2 .NET"
        '
        'LinkLabel1
        '
        Me.LinkLabel1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline)
        Me.LinkLabel1.Location = New System.Drawing.Point(72, 8)
        Me.LinkLabel1.Size = New System.Drawing.Size(96, 17)
        Me.LinkLabel1.Text = "Sample Vendor"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(24, 32)
        Me.Label4.Size = New System.Drawing.Size(184, 16)
        Me.Label4.Text = "Select a Cursor"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.Label1.Location = New System.Drawing.Point(0, 200)
        Me.Label1.Size = New System.Drawing.Size(232, 16)
        Me.Label1.Text = "A Soft Reset is Needed to apply this trick"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'B12
        '
        Me.B12.ActiveBackColor = System.Drawing.Color.Gray
        Me.B12.Image = CType(resources.GetObject("B12.Image"), System.Drawing.Image)
        Me.B12.ImageAlign = OpenNETCF.Drawing.ContentAlignment.MiddleCenter
        Me.B12.Location = New System.Drawing.Point(168, 152)
        Me.B12.Size = New System.Drawing.Size(40, 40)
        Me.B12.TransparentImage = False
        '
        'B11
        '
        Me.B11.ActiveBackColor = System.Drawing.Color.Gray
        Me.B11.Image = CType(resources.GetObject("B11.Image"), System.Drawing.Image)
        Me.B11.ImageAlign = OpenNETCF.Drawing.ContentAlignment.MiddleCenter
        Me.B11.Location = New System.Drawing.Point(120, 152)
        Me.B11.Size = New System.Drawing.Size(40, 40)
        Me.B11.TransparentImage = False
        '
        'B10
        '
        Me.B10.ActiveBackColor = System.Drawing.Color.Gray
        Me.B10.Image = CType(resources.GetObject("B10.Image"), System.Drawing.Image)
        Me.B10.ImageAlign = OpenNETCF.Drawing.ContentAlignment.MiddleCenter
        Me.B10.Location = New System.Drawing.Point(72, 152)
        Me.B10.Size = New System.Drawing.Size(40, 40)
        Me.B10.TransparentImage = False
        '
        'B9
        '
        Me.B9.ActiveBackColor = System.Drawing.Color.Gray
        Me.B9.Image = CType(resources.GetObject("B9.Image"), System.Drawing.Image)
        Me.B9.ImageAlign = OpenNETCF.Drawing.ContentAlignment.MiddleCenter
        Me.B9.Location = New System.Drawing.Point(24, 152)
        Me.B9.Size = New System.Drawing.Size(40, 40)
        '
        'B8
        '
        Me.B8.ActiveBackColor = System.Drawing.Color.Gray
        Me.B8.Image = CType(resources.GetObject("B8.Image"), System.Drawing.Image)
        Me.B8.ImageAlign = OpenNETCF.Drawing.ContentAlignment.MiddleCenter
        Me.B8.Location = New System.Drawing.Point(168, 104)
        Me.B8.Size = New System.Drawing.Size(40, 40)
        '
        'B7
        '
        Me.B7.ActiveBackColor = System.Drawing.Color.Gray
        Me.B7.Image = CType(resources.GetObject("B7.Image"), System.Drawing.Image)
        Me.B7.ImageAlign = OpenNETCF.Drawing.ContentAlignment.MiddleCenter
        Me.B7.Location = New System.Drawing.Point(120, 104)
        Me.B7.Size = New System.Drawing.Size(40, 40)
        Me.B7.TransparentImage = False
        '
        'B6
        '
        Me.B6.ActiveBackColor = System.Drawing.Color.Gray
        Me.B6.Image = CType(resources.GetObject("B6.Image"), System.Drawing.Image)
        Me.B6.ImageAlign = OpenNETCF.Drawing.ContentAlignment.MiddleCenter
        Me.B6.Location = New System.Drawing.Point(72, 104)
        Me.B6.Size = New System.Drawing.Size(40, 40)
        '
        'B5
        '
        Me.B5.ActiveBackColor = System.Drawing.Color.Gray
        Me.B5.Image = CType(resources.GetObject("B5.Image"), System.Drawing.Image)
        Me.B5.ImageAlign = OpenNETCF.Drawing.ContentAlignment.MiddleCenter
        Me.B5.Location = New System.Drawing.Point(24, 104)
        Me.B5.Size = New System.Drawing.Size(40, 40)
        '
        'B4
        '
        Me.B4.ActiveBackColor = System.Drawing.Color.Gray
        Me.B4.Image = CType(resources.GetObject("B4.Image"), System.Drawing.Image)
        Me.B4.ImageAlign = OpenNETCF.Drawing.ContentAlignment.MiddleCenter
        Me.B4.Location = New System.Drawing.Point(168, 56)
        Me.B4.Size = New System.Drawing.Size(40, 40)
        '
        'B3
        '
        Me.B3.ActiveBackColor = System.Drawing.Color.Gray
        Me.B3.Image = CType(resources.GetObject("B3.Image"), System.Drawing.Image)
        Me.B3.ImageAlign = OpenNETCF.Drawing.ContentAlignment.MiddleCenter
        Me.B3.Location = New System.Drawing.Point(120, 56)
        Me.B3.Size = New System.Drawing.Size(40, 40)
        '
        'B2
        '
        Me.B2.ActiveBackColor = System.Drawing.Color.Gray
        Me.B2.Image = CType(resources.GetObject("B2.Image"), System.Drawing.Image)
        Me.B2.ImageAlign = OpenNETCF.Drawing.ContentAlignment.MiddleCenter
        Me.B2.Location = New System.Drawing.Point(72, 56)
        Me.B2.Size = New System.Drawing.Size(40, 40)
        Me.B2.TransparentImage = False
        '
        'B1
        '
        Me.B1.ActiveBackColor = System.Drawing.Color.Gray
        Me.B1.Image = CType(resources.GetObject("B1.Image"), System.Drawing.Image)
        Me.B1.ImageAlign = OpenNETCF.Drawing.ContentAlignment.MiddleCenter
        Me.B1.Location = New System.Drawing.Point(24, 56)
        Me.B1.Size = New System.Drawing.Size(40, 40)
        Me.B1.TransparentImage = False
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.LinkLabel4)
        Me.TabPage2.Controls.Add(Me.LinkLabel3)
        Me.TabPage2.Controls.Add(Me.Label3)
        Me.TabPage2.Controls.Add(Me.Label2)
        Me.TabPage2.Controls.Add(Me.B24)
        Me.TabPage2.Controls.Add(Me.B23)
        Me.TabPage2.Controls.Add(Me.B22)
        Me.TabPage2.Controls.Add(Me.B16)
        Me.TabPage2.Controls.Add(Me.B15)
        Me.TabPage2.Controls.Add(Me.B14)
        Me.TabPage2.Controls.Add(Me.B13)
        Me.TabPage2.Controls.Add(Me.B21)
        Me.TabPage2.Controls.Add(Me.B20)
        Me.TabPage2.Controls.Add(Me.B19)
        Me.TabPage2.Controls.Add(Me.B18)
        Me.TabPage2.Controls.Add(Me.B17)
        Me.TabPage2.Location = New System.Drawing.Point(4, 4)
        Me.TabPage2.Size = New System.Drawing.Size(232, 246)
        Me.TabPage2.Text = "Page 2"
        '
        'LinkLabel4
        '
        Me.LinkLabel4.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline)
        Me.LinkLabel4.Location = New System.Drawing.Point(72, 8)
        Me.LinkLabel4.Size = New System.Drawing.Size(104, 17)
        Me.LinkLabel4.Text = "KeybSkin .NET"
        '
        'LinkLabel3
        '
        Me.LinkLabel3.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline)
        Me.LinkLabel3.Location = New System.Drawing.Point(80, 224)
        Me.LinkLabel3.Size = New System.Drawing.Size(88, 17)
        Me.LinkLabel3.Text = "CTDVDData"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(24, 32)
        Me.Label3.Size = New System.Drawing.Size(184, 16)
        Me.Label3.Text = "Select a Cursor"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.Label2.Location = New System.Drawing.Point(4, 200)
        Me.Label2.Size = New System.Drawing.Size(224, 16)
        Me.Label2.Text = "A Soft Reset is Needed to apply this trick"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'B24
        '
        Me.B24.ActiveBackColor = System.Drawing.Color.Gray
        Me.B24.Image = CType(resources.GetObject("B24.Image"), System.Drawing.Image)
        Me.B24.ImageAlign = OpenNETCF.Drawing.ContentAlignment.MiddleCenter
        Me.B24.Location = New System.Drawing.Point(168, 152)
        Me.B24.Size = New System.Drawing.Size(40, 40)
        Me.B24.TransparentImage = False
        '
        'B23
        '
        Me.B23.ActiveBackColor = System.Drawing.Color.Gray
        Me.B23.Image = CType(resources.GetObject("B23.Image"), System.Drawing.Image)
        Me.B23.ImageAlign = OpenNETCF.Drawing.ContentAlignment.MiddleCenter
        Me.B23.Location = New System.Drawing.Point(120, 152)
        Me.B23.Size = New System.Drawing.Size(40, 40)
        '
        'B22
        '
        Me.B22.ActiveBackColor = System.Drawing.Color.Gray
        Me.B22.Image = CType(resources.GetObject("B22.Image"), System.Drawing.Image)
        Me.B22.ImageAlign = OpenNETCF.Drawing.ContentAlignment.MiddleCenter
        Me.B22.Location = New System.Drawing.Point(72, 152)
        Me.B22.Size = New System.Drawing.Size(40, 40)
        '
        'B16
        '
        Me.B16.ActiveBackColor = System.Drawing.Color.Gray
        Me.B16.Image = CType(resources.GetObject("B16.Image"), System.Drawing.Image)
        Me.B16.ImageAlign = OpenNETCF.Drawing.ContentAlignment.MiddleCenter
        Me.B16.Location = New System.Drawing.Point(168, 104)
        Me.B16.Size = New System.Drawing.Size(40, 40)
        '
        'B15
        '
        Me.B15.ActiveBackColor = System.Drawing.Color.Gray
        Me.B15.Image = CType(resources.GetObject("B15.Image"), System.Drawing.Image)
        Me.B15.ImageAlign = OpenNETCF.Drawing.ContentAlignment.MiddleCenter
        Me.B15.Location = New System.Drawing.Point(120, 104)
        Me.B15.Size = New System.Drawing.Size(40, 40)
        Me.B15.TransparentImage = False
        '
        'B14
        '
        Me.B14.ActiveBackColor = System.Drawing.Color.Gray
        Me.B14.Image = CType(resources.GetObject("B14.Image"), System.Drawing.Image)
        Me.B14.ImageAlign = OpenNETCF.Drawing.ContentAlignment.MiddleCenter
        Me.B14.Location = New System.Drawing.Point(72, 104)
        Me.B14.Size = New System.Drawing.Size(40, 40)
        Me.B14.TransparentImage = False
        '
        'B13
        '
        Me.B13.ActiveBackColor = System.Drawing.Color.Gray
        Me.B13.Image = CType(resources.GetObject("B13.Image"), System.Drawing.Image)
        Me.B13.ImageAlign = OpenNETCF.Drawing.ContentAlignment.MiddleCenter
        Me.B13.Location = New System.Drawing.Point(24, 152)
        Me.B13.Size = New System.Drawing.Size(40, 40)
        '
        'B21
        '
        Me.B21.ActiveBackColor = System.Drawing.Color.Gray
        Me.B21.Image = CType(resources.GetObject("B21.Image"), System.Drawing.Image)
        Me.B21.ImageAlign = OpenNETCF.Drawing.ContentAlignment.MiddleCenter
        Me.B21.Location = New System.Drawing.Point(24, 104)
        Me.B21.Size = New System.Drawing.Size(40, 40)
        Me.B21.TransparentImage = False
        '
        'B20
        '
        Me.B20.ActiveBackColor = System.Drawing.Color.Gray
        Me.B20.Image = CType(resources.GetObject("B20.Image"), System.Drawing.Image)
        Me.B20.ImageAlign = OpenNETCF.Drawing.ContentAlignment.MiddleCenter
        Me.B20.Location = New System.Drawing.Point(168, 56)
        Me.B20.Size = New System.Drawing.Size(40, 40)
        Me.B20.TransparentImage = False
        '
        'B19
        '
        Me.B19.ActiveBackColor = System.Drawing.Color.Gray
        Me.B19.Image = CType(resources.GetObject("B19.Image"), System.Drawing.Image)
        Me.B19.ImageAlign = OpenNETCF.Drawing.ContentAlignment.MiddleCenter
        Me.B19.Location = New System.Drawing.Point(120, 56)
        Me.B19.Size = New System.Drawing.Size(40, 40)
        Me.B19.TransparentImage = False
        '
        'B18
        '
        Me.B18.ActiveBackColor = System.Drawing.Color.Gray
        Me.B18.Image = CType(resources.GetObject("B18.Image"), System.Drawing.Image)
        Me.B18.ImageAlign = OpenNETCF.Drawing.ContentAlignment.MiddleCenter
        Me.B18.Location = New System.Drawing.Point(72, 56)
        Me.B18.Size = New System.Drawing.Size(40, 40)
        Me.B18.TransparentImage = False
        '
        'B17
        '
        Me.B17.ActiveBackColor = System.Drawing.Color.Gray
        Me.B17.Image = CType(resources.GetObject("B17.Image"), System.Drawing.Image)
        Me.B17.ImageAlign = OpenNETCF.Drawing.ContentAlignment.MiddleCenter
        Me.B17.Location = New System.Drawing.Point(24, 56)
        Me.B17.Size = New System.Drawing.Size(40, 40)
        Me.B17.TransparentImage = False
        '
        'main
        '
        Me.ClientSize = New System.Drawing.Size(240, 272)
        Me.Controls.Add(Me.TabControl1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Menu = Me.MainMenu1
        Me.MinimizeBox = False
        Me.Text = "CTCursors"

    End Sub

#End Region

End Class

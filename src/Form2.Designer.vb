<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form2
    Inherits MicroFour.StrataFrame.UI.Windows.Forms.StandardForm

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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form2))
        Me.ThemedToolStrip2 = New MicroFour.StrataFrame.UI.Windows.Forms.ThemedToolStrip
        Me.cmdkundenneu = New System.Windows.Forms.ToolStripButton
        Me.cmdkundenedit = New System.Windows.Forms.ToolStripButton
        Me.cmdkundensave = New System.Windows.Forms.ToolStripButton
        Me.cmdkundenundo = New System.Windows.Forms.ToolStripButton
        Me.cmdkundendelete = New System.Windows.Forms.ToolStripButton
        Me.cmdquit = New System.Windows.Forms.ToolStripButton
        Me.CustomersBO1 = New WindowsApplication1.customersBO(Me.components)
        Me.BBSCustomers = New MicroFour.StrataFrame.Business.BusinessBindingSource(Me.components)
        Me.PanelManager1 = New MicroFour.StrataFrame.UI.Windows.Forms.PanelManager
        Me.PanelManagerPage1 = New MicroFour.StrataFrame.UI.Windows.Forms.PanelManagerPage
        Me.dgvkunden = New System.Windows.Forms.DataGridView
        Me.CustCompanyDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CustFirstNameDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CustLastNameDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CustAddress1DataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CustCityDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TGBKunden = New MicroFour.StrataFrame.UI.Windows.Forms.ThemedGroupBox
        Me.txtkhelp = New MicroFour.StrataFrame.UI.Windows.Forms.Textbox
        Me.txtlastname = New MicroFour.StrataFrame.UI.Windows.Forms.Textbox
        Me.Label2 = New MicroFour.StrataFrame.UI.Windows.Forms.Label
        Me.txtfirstname = New MicroFour.StrataFrame.UI.Windows.Forms.Textbox
        Me.Label1 = New MicroFour.StrataFrame.UI.Windows.Forms.Label
        Me.ThemedToolStrip2.SuspendLayout()
        CType(Me.PanelManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelManager1.SuspendLayout()
        Me.PanelManagerPage1.SuspendLayout()
        CType(Me.dgvkunden, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TGBKunden, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TGBKunden.SuspendLayout()
        Me.SuspendLayout()
        '
        'ThemedToolStrip2
        '
        Me.ThemedToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmdkundenneu, Me.cmdkundenedit, Me.cmdkundensave, Me.cmdkundenundo, Me.cmdkundendelete, Me.cmdquit})
        Me.ThemedToolStrip2.Location = New System.Drawing.Point(0, 0)
        Me.ThemedToolStrip2.Name = "ThemedToolStrip2"
        Me.ThemedToolStrip2.Size = New System.Drawing.Size(860, 25)
        Me.ThemedToolStrip2.TabIndex = 1
        Me.ThemedToolStrip2.Text = "ThemedToolStrip2"
        '
        'cmdkundenneu
        '
        Me.cmdkundenneu.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.cmdkundenneu.Image = CType(resources.GetObject("cmdkundenneu.Image"), System.Drawing.Image)
        Me.cmdkundenneu.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdkundenneu.Name = "cmdkundenneu"
        Me.cmdkundenneu.Size = New System.Drawing.Size(32, 22)
        Me.cmdkundenneu.Text = "New"
        '
        'cmdkundenedit
        '
        Me.cmdkundenedit.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.cmdkundenedit.Image = CType(resources.GetObject("cmdkundenedit.Image"), System.Drawing.Image)
        Me.cmdkundenedit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdkundenedit.Name = "cmdkundenedit"
        Me.cmdkundenedit.Size = New System.Drawing.Size(29, 22)
        Me.cmdkundenedit.Text = "Edit"
        '
        'cmdkundensave
        '
        Me.cmdkundensave.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.cmdkundensave.Image = CType(resources.GetObject("cmdkundensave.Image"), System.Drawing.Image)
        Me.cmdkundensave.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdkundensave.Name = "cmdkundensave"
        Me.cmdkundensave.Size = New System.Drawing.Size(35, 22)
        Me.cmdkundensave.Text = "Save"
        '
        'cmdkundenundo
        '
        Me.cmdkundenundo.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.cmdkundenundo.Image = CType(resources.GetObject("cmdkundenundo.Image"), System.Drawing.Image)
        Me.cmdkundenundo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdkundenundo.Name = "cmdkundenundo"
        Me.cmdkundenundo.Size = New System.Drawing.Size(36, 22)
        Me.cmdkundenundo.Text = "Undo"
        '
        'cmdkundendelete
        '
        Me.cmdkundendelete.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.cmdkundendelete.Image = CType(resources.GetObject("cmdkundendelete.Image"), System.Drawing.Image)
        Me.cmdkundendelete.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdkundendelete.Name = "cmdkundendelete"
        Me.cmdkundendelete.Size = New System.Drawing.Size(42, 22)
        Me.cmdkundendelete.Text = "Delete"
        '
        'cmdquit
        '
        Me.cmdquit.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.cmdquit.Image = CType(resources.GetObject("cmdquit.Image"), System.Drawing.Image)
        Me.cmdquit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdquit.Name = "cmdquit"
        Me.cmdquit.Size = New System.Drawing.Size(31, 22)
        Me.cmdquit.Text = "Quit"
        '
        'CustomersBO1
        '
        Me.CustomersBO1.ParentContainer = Me
        Me.CustomersBO1.SynchronizingObject = Me
        '
        'BBSCustomers
        '
        Me.BBSCustomers.BusinessObject = Me.CustomersBO1
        Me.BBSCustomers.ParentForm = Me
        '
        'PanelManager1
        '
        Me.PanelManager1.Controls.Add(Me.PanelManagerPage1)
        Me.PanelManager1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelManager1.Location = New System.Drawing.Point(0, 25)
        Me.PanelManager1.Name = "PanelManager1"
        Me.PanelManager1.PageCollection.AddRange(New MicroFour.StrataFrame.UI.Windows.Forms.PanelManagerPage() {Me.PanelManagerPage1})
        Me.PanelManager1.ParentContainer = Me
        Me.PanelManager1.ShowPageNumbersInDesigner = True
        Me.PanelManager1.Size = New System.Drawing.Size(860, 482)
        Me.PanelManager1.TabIndex = 5
        '
        'PanelManagerPage1
        '
        Me.PanelManagerPage1.Controls.Add(Me.TGBKunden)
        Me.PanelManagerPage1.Controls.Add(Me.dgvkunden)
        Me.PanelManagerPage1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelManagerPage1.Location = New System.Drawing.Point(0, 0)
        Me.PanelManagerPage1.Name = "PanelManagerPage1"
        Me.PanelManagerPage1.PageDescription = "testpage"
        Me.PanelManagerPage1.Size = New System.Drawing.Size(860, 482)
        Me.PanelManagerPage1.TabIndex = 0
        '
        'dgvkunden
        '
        Me.dgvkunden.AutoGenerateColumns = False
        Me.dgvkunden.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvkunden.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.CustCompanyDataGridViewTextBoxColumn, Me.CustFirstNameDataGridViewTextBoxColumn, Me.CustLastNameDataGridViewTextBoxColumn, Me.CustAddress1DataGridViewTextBoxColumn, Me.CustCityDataGridViewTextBoxColumn})
        Me.dgvkunden.DataSource = Me.BBSCustomers
        Me.dgvkunden.Location = New System.Drawing.Point(49, 30)
        Me.dgvkunden.Name = "dgvkunden"
        Me.dgvkunden.Size = New System.Drawing.Size(370, 144)
        Me.dgvkunden.TabIndex = 4
        '
        'CustCompanyDataGridViewTextBoxColumn
        '
        Me.CustCompanyDataGridViewTextBoxColumn.DataPropertyName = "cust_Company"
        Me.CustCompanyDataGridViewTextBoxColumn.HeaderText = "cust_Company"
        Me.CustCompanyDataGridViewTextBoxColumn.Name = "CustCompanyDataGridViewTextBoxColumn"
        '
        'CustFirstNameDataGridViewTextBoxColumn
        '
        Me.CustFirstNameDataGridViewTextBoxColumn.DataPropertyName = "cust_FirstName"
        Me.CustFirstNameDataGridViewTextBoxColumn.HeaderText = "cust_FirstName"
        Me.CustFirstNameDataGridViewTextBoxColumn.Name = "CustFirstNameDataGridViewTextBoxColumn"
        '
        'CustLastNameDataGridViewTextBoxColumn
        '
        Me.CustLastNameDataGridViewTextBoxColumn.DataPropertyName = "cust_LastName"
        Me.CustLastNameDataGridViewTextBoxColumn.HeaderText = "cust_LastName"
        Me.CustLastNameDataGridViewTextBoxColumn.Name = "CustLastNameDataGridViewTextBoxColumn"
        '
        'CustAddress1DataGridViewTextBoxColumn
        '
        Me.CustAddress1DataGridViewTextBoxColumn.DataPropertyName = "cust_Address1"
        Me.CustAddress1DataGridViewTextBoxColumn.HeaderText = "cust_Address1"
        Me.CustAddress1DataGridViewTextBoxColumn.Name = "CustAddress1DataGridViewTextBoxColumn"
        '
        'CustCityDataGridViewTextBoxColumn
        '
        Me.CustCityDataGridViewTextBoxColumn.DataPropertyName = "cust_City"
        Me.CustCityDataGridViewTextBoxColumn.HeaderText = "cust_City"
        Me.CustCityDataGridViewTextBoxColumn.Name = "CustCityDataGridViewTextBoxColumn"
        '
        'TGBKunden
        '
        Me.TGBKunden.Controls.Add(Me.txtkhelp)
        Me.TGBKunden.Controls.Add(Me.txtlastname)
        Me.TGBKunden.Controls.Add(Me.Label2)
        Me.TGBKunden.Controls.Add(Me.txtfirstname)
        Me.TGBKunden.Controls.Add(Me.Label1)
        Me.TGBKunden.Location = New System.Drawing.Point(457, 30)
        Me.TGBKunden.Name = "TGBKunden"
        Me.TGBKunden.ParentContainer = Me
        Me.TGBKunden.Size = New System.Drawing.Size(276, 138)
        Me.TGBKunden.TabIndex = 5
        Me.TGBKunden.Title = "Customers"
        '
        'txtkhelp
        '
        Me.txtkhelp.BindingEditable = True
        Me.txtkhelp.BusinessObject = Me.CustomersBO1
        Me.txtkhelp.BusinessObjectEvaluated = True
        Me.txtkhelp.Location = New System.Drawing.Point(205, 248)
        Me.txtkhelp.Name = "txtkhelp"
        Me.txtkhelp.Size = New System.Drawing.Size(62, 20)
        Me.txtkhelp.TabIndex = 4
        Me.txtkhelp.Visible = False
        '
        'txtlastname
        '
        Me.txtlastname.BindingEditable = True
        Me.txtlastname.BindingField = "cust_LastName"
        Me.txtlastname.BusinessObject = Me.CustomersBO1
        Me.txtlastname.BusinessObjectEvaluated = True
        Me.txtlastname.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.BBSCustomers, "cust_LastName", True))
        Me.txtlastname.Location = New System.Drawing.Point(79, 70)
        Me.txtlastname.Name = "txtlastname"
        Me.txtlastname.Size = New System.Drawing.Size(153, 20)
        Me.txtlastname.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.IgnoreManageReadOnlyState = True
        Me.Label2.Location = New System.Drawing.Point(17, 73)
        Me.Label2.Name = "Label2"
        Me.Label2.ParentContainer = Me
        Me.Label2.Size = New System.Drawing.Size(61, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Last Name:"
        '
        'txtfirstname
        '
        Me.txtfirstname.BindingEditable = True
        Me.txtfirstname.BindingField = "cust_FirstName"
        Me.txtfirstname.BusinessObject = Me.CustomersBO1
        Me.txtfirstname.BusinessObjectEvaluated = True
        Me.txtfirstname.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.BBSCustomers, "cust_FirstName", True))
        Me.txtfirstname.Location = New System.Drawing.Point(79, 44)
        Me.txtfirstname.Name = "txtfirstname"
        Me.txtfirstname.Size = New System.Drawing.Size(153, 20)
        Me.txtfirstname.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.IgnoreManageReadOnlyState = True
        Me.Label1.Location = New System.Drawing.Point(17, 47)
        Me.Label1.Name = "Label1"
        Me.Label1.ParentContainer = Me
        Me.Label1.Size = New System.Drawing.Size(60, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "First Name:"
        '
        'Form2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(860, 507)
        Me.Controls.Add(Me.PanelManager1)
        Me.Controls.Add(Me.ThemedToolStrip2)
        Me.Name = "Form2"
        Me.PrimaryBusinessObject = Me.CustomersBO1
        Me.Text = "Form2"
        Me.ThemedToolStrip2.ResumeLayout(False)
        Me.ThemedToolStrip2.PerformLayout()
        CType(Me.PanelManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelManager1.ResumeLayout(False)
        Me.PanelManagerPage1.ResumeLayout(False)
        CType(Me.dgvkunden, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TGBKunden, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TGBKunden.ResumeLayout(False)
        Me.TGBKunden.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ThemedToolStrip2 As MicroFour.StrataFrame.UI.Windows.Forms.ThemedToolStrip
    Friend WithEvents cmdkundenneu As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdkundenedit As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdkundensave As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdkundenundo As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdkundendelete As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdquit As System.Windows.Forms.ToolStripButton
    Friend WithEvents CustomersBO1 As WindowsApplication1.customersBO
    Friend WithEvents BBSCustomers As MicroFour.StrataFrame.Business.BusinessBindingSource
    Friend WithEvents PanelManager1 As MicroFour.StrataFrame.UI.Windows.Forms.PanelManager
    Friend WithEvents PanelManagerPage1 As MicroFour.StrataFrame.UI.Windows.Forms.PanelManagerPage
    Friend WithEvents TGBKunden As MicroFour.StrataFrame.UI.Windows.Forms.ThemedGroupBox
    Friend WithEvents txtkhelp As MicroFour.StrataFrame.UI.Windows.Forms.Textbox
    Friend WithEvents txtlastname As MicroFour.StrataFrame.UI.Windows.Forms.Textbox
    Friend WithEvents Label2 As MicroFour.StrataFrame.UI.Windows.Forms.Label
    Friend WithEvents txtfirstname As MicroFour.StrataFrame.UI.Windows.Forms.Textbox
    Friend WithEvents Label1 As MicroFour.StrataFrame.UI.Windows.Forms.Label
    Friend WithEvents dgvkunden As System.Windows.Forms.DataGridView
    Friend WithEvents CustCompanyDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CustFirstNameDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CustLastNameDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CustAddress1DataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CustCityDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
End Class

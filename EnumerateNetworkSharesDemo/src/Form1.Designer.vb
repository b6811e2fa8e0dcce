Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'Windows Form Designer generated code
    Friend WithEvents Start As System.Windows.Forms.Button
    Friend WithEvents HostEdit As System.Windows.Forms.TextBox
    Friend WithEvents HostLbl As System.Windows.Forms.Label
    Friend WithEvents AutoRefreshCheck As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Shares_lbl As System.Windows.Forms.Label
    Friend WithEvents Shares_total As System.Windows.Forms.Label
    Friend WithEvents ResultsLst As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents LastUpdate As System.Windows.Forms.Label
    Friend WithEvents AxDalbeLioResource As AxElroRix.AxDalbeLioResource
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.ResultsLst = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader4 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader5 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader6 = New System.Windows.Forms.ColumnHeader()
        Me.Start = New System.Windows.Forms.Button()
        Me.HostEdit = New System.Windows.Forms.TextBox()
        Me.HostLbl = New System.Windows.Forms.Label()
        Me.AutoRefreshCheck = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Shares_lbl = New System.Windows.Forms.Label()
        Me.Shares_total = New System.Windows.Forms.Label()
        Me.LastUpdate = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.AxDalbeLioResource = New AxElroRix.AxDalbeLioResource()
        CType(Me.AxDalbeLioResource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ResultsLst
        '
        Me.ResultsLst.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5, Me.ColumnHeader6})
        Me.ResultsLst.FullRowSelect = True
        Me.ResultsLst.Location = New System.Drawing.Point(8, 56)
        Me.ResultsLst.Name = "ResultsLst"
        Me.ResultsLst.Size = New System.Drawing.Size(648, 280)
        Me.ResultsLst.TabIndex = 0
        Me.ResultsLst.UseCompatibleStateImageBehavior = False
        Me.ResultsLst.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Net Name"
        Me.ColumnHeader1.Width = 100
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Type"
        Me.ColumnHeader2.Width = 120
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Permissions"
        Me.ColumnHeader3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader3.Width = 70
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Max Users"
        Me.ColumnHeader4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader4.Width = 80
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "Remarks"
        Me.ColumnHeader5.Width = 100
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "Path"
        Me.ColumnHeader6.Width = 160
        '
        'Start
        '
        Me.Start.Location = New System.Drawing.Point(576, 13)
        Me.Start.Name = "Start"
        Me.Start.Size = New System.Drawing.Size(75, 23)
        Me.Start.TabIndex = 1
        Me.Start.Text = "Query"
        '
        'HostEdit
        '
        Me.HostEdit.Location = New System.Drawing.Point(72, 14)
        Me.HostEdit.Name = "HostEdit"
        Me.HostEdit.Size = New System.Drawing.Size(160, 20)
        Me.HostEdit.TabIndex = 3
        '
        'HostLbl
        '
        Me.HostLbl.Location = New System.Drawing.Point(16, 16)
        Me.HostLbl.Name = "HostLbl"
        Me.HostLbl.Size = New System.Drawing.Size(40, 16)
        Me.HostLbl.TabIndex = 4
        Me.HostLbl.Text = "Host:"
        '
        'AutoRefreshCheck
        '
        Me.AutoRefreshCheck.Location = New System.Drawing.Point(408, 12)
        Me.AutoRefreshCheck.Name = "AutoRefreshCheck"
        Me.AutoRefreshCheck.Size = New System.Drawing.Size(136, 24)
        Me.AutoRefreshCheck.TabIndex = 5
        Me.AutoRefreshCheck.Text = "Refresh Automatically"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(16, 40)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(100, 16)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "Shares:"
        '
        'Shares_lbl
        '
        Me.Shares_lbl.Location = New System.Drawing.Point(8, 344)
        Me.Shares_lbl.Name = "Shares_lbl"
        Me.Shares_lbl.Size = New System.Drawing.Size(48, 16)
        Me.Shares_lbl.TabIndex = 7
        Me.Shares_lbl.Text = "Shares:"
        '
        'Shares_total
        '
        Me.Shares_total.Location = New System.Drawing.Point(72, 344)
        Me.Shares_total.Name = "Shares_total"
        Me.Shares_total.Size = New System.Drawing.Size(100, 16)
        Me.Shares_total.TabIndex = 8
        Me.Shares_total.Text = "0"
        '
        'LastUpdate
        '
        Me.LastUpdate.Location = New System.Drawing.Point(192, 344)
        Me.LastUpdate.Name = "LastUpdate"
        Me.LastUpdate.Size = New System.Drawing.Size(232, 16)
        Me.LastUpdate.TabIndex = 9
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        'AxDalbeLioResource
        '
        Me.AxDalbeLioResource.Enabled = True
        Me.AxDalbeLioResource.Location = New System.Drawing.Point(347, 12)
        Me.AxDalbeLioResource.Name = "AxDalbeLioResource"
        Me.AxDalbeLioResource.OcxState = CType(resources.GetObject("AxDalbeLioResource.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxDalbeLioResource.Size = New System.Drawing.Size(32, 32)
        Me.AxDalbeLioResource.TabIndex = 10
        '
        'Form1
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(664, 365)
        Me.Controls.Add(Me.AxDalbeLioResource)
        Me.Controls.Add(Me.LastUpdate)
        Me.Controls.Add(Me.Shares_total)
        Me.Controls.Add(Me.Shares_lbl)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.AutoRefreshCheck)
        Me.Controls.Add(Me.HostLbl)
        Me.Controls.Add(Me.HostEdit)
        Me.Controls.Add(Me.Start)
        Me.Controls.Add(Me.ResultsLst)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Form1"
        Me.Text = "Enumerate Network Shares Demo"
        CType(Me.AxDalbeLioResource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class

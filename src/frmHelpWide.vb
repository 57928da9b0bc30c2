<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmHelpWide
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' InitializeComponent never assigns components, so it stays Nothing and this guard
            ' skips it. Without the Nothing check, disposing would throw a null reference.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' In the Finally block, base disposal of the form and its controls still runs if
            ' releasing the component container throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
    Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
    Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
    Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
    Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmHelpWide))
    Me.GridT1 = New System.Windows.Forms.DataGridView
    Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn
    Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn
    Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn
    Me.lblDesc = New System.Windows.Forms.Label
    CType(Me.GridT1, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    '
    'GridT1
    '
    Me.GridT1.AllowUserToAddRows = False
    Me.GridT1.AllowUserToDeleteRows = False
    Me.GridT1.AllowUserToResizeColumns = False
    Me.GridT1.AllowUserToResizeRows = False
    Me.GridT1.BackgroundColor = System.Drawing.SystemColors.ActiveCaptionText
    DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
    DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
    DataGridViewCellStyle1.Font = New System.Drawing.Font("Arial", 8.0!)
    DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
    DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
    DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
    DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
    Me.GridT1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
    Me.GridT1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
    Me.GridT1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column2, Me.Column3})
    Me.GridT1.Location = New System.Drawing.Point(41, 40)
    Me.GridT1.Name = "GridT1"
    Me.GridT1.RowHeadersVisible = False
    Me.GridT1.RowTemplate.Height = 20
    Me.GridT1.RowTemplate.ReadOnly = True
    Me.GridT1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
    Me.GridT1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
    Me.GridT1.Size = New System.Drawing.Size(200, 604)
    Me.GridT1.TabIndex = 191
    '
    'Column1
    '
    DataGridViewCellStyle2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Column1.DefaultCellStyle = DataGridViewCellStyle2
    Me.Column1.HeaderText = "°C"
    Me.Column1.Name = "Column1"
    Me.Column1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
    Me.Column1.Width = 50
    '
    'Column2
    '
    DataGridViewCellStyle3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Column2.DefaultCellStyle = DataGridViewCellStyle3
    Me.Column2.HeaderText = "°F"
    Me.Column2.Name = "Column2"
    Me.Column2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
    Me.Column2.Width = 55
    '
    'Column3
    '
    DataGridViewCellStyle4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Column3.DefaultCellStyle = DataGridViewCellStyle4
    Me.Column3.HeaderText = "Ohms"
    Me.Column3.Name = "Column3"
    Me.Column3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
    Me.Column3.Width = 75
    '
    'lblDesc
    '
    Me.lblDesc.AutoSize = True
    Me.lblDesc.Font = New System.Drawing.Font("Arial", 8.0!)
    Me.lblDesc.Location = New System.Drawing.Point(41, 15)
    Me.lblDesc.Name = "lblDesc"
    Me.lblDesc.Size = New System.Drawing.Size(47, 14)
    Me.lblDesc.TabIndex = 192
    Me.lblDesc.Text = "Range : "
    '
    'frmHelpWide
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.ClientSize = New System.Drawing.Size(282, 668)
    Me.Controls.Add(Me.lblDesc)
    Me.Controls.Add(Me.GridT1)
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
    Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
    Me.KeyPreview = True
    Me.MaximizeBox = False
    Me.MinimizeBox = False
    Me.Name = "frmHelpWide"
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
    Me.Text = "Type K Thermocouple Reference Tables"
    CType(Me.GridT1, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)
    Me.PerformLayout()

  End Sub
  ''' <summary>
  ''' Load fills this grid through one of the Get routines. Each row is read-only. Users cannot add,
  ''' delete or resize rows or columns, and no column sorts, so rows keep the order they were added
  ''' in.
  ''' </summary>
  Friend WithEvents GridT1 As System.Windows.Forms.DataGridView
  Friend WithEvents lblDesc As System.Windows.Forms.Label
  Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
  Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
  Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn

  ''' <summary>
  ''' Caller sets this before showing the form; Load reads it once to pick the table. A value
  ''' matching no case leaves the designer defaults: title "Type K Thermocouple Reference Tables",
  ''' header "Ohms", label "Range : " and an empty grid.
  ''' </summary>
  Public f_sPass As String

  ''' <summary>
  ''' Load runs once per instance, so changing f_sPass after the form is shown has no effect on the
  ''' table displayed.
  ''' </summary>
  Private Sub frmHelpWide_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
    Me.Cursor = Cursors.WaitCursor
    ' These repeat the designer sizes, so the form and grid keep these exact dimensions after
    ' font-based auto-scaling.
    Me.Width = 288
    Me.Height = 700
    GridT1.SetBounds(41, 40, 200, 604)
    ' RowsDefaultCellStyle outranks each column's DefaultCellStyle. So g_fFontA8 replaces the
    ' per-column Arial fonts for every data cell, while the headers keep the designer header
    ' style.
    lblDesc.Font = g_fFontA8
    GridT1.RowsDefaultCellStyle.Font = g_fFontA8

    ' Columns(2) is the output column. Its header must match the table, mV for thermocouples and
    ' Ohms for thermistors, because the designer default is "Ohms".
    Select Case f_sPass
      ' Each case sets the label, header and title before filling rows, so the grid never shows
      ' data under the wrong header. The match is on the whole string, so "typej" or "TypeJ "
      ' selects nothing.
      Case "TypeJ"
        lblDesc.Text = "Range : -210 ~ 760 °C"
        GridT1.Columns(2).HeaderText = "mV"
        Me.Text = "Type J Thermocouple Reference Table"
        Call GetTypeJ()
      Case "TypeK"
        lblDesc.Text = "Range : -270 ~ 1,370 °C"
        GridT1.Columns(2).HeaderText = "mV"
        Me.Text = "Type K Thermocouple Reference Table"
        Call GetTypeK()
      Case "TypeT"
        lblDesc.Text = "Range : -270 ~ 400 °C"
        GridT1.Columns(2).HeaderText = "mV"
        Me.Text = "Type T Thermocouple Reference Table"
        Call GetTypeT()
      Case "TypeE"
        lblDesc.Text = "Range : -270 ~ 1,000 °C"
        GridT1.Columns(2).HeaderText = "mV"
        Me.Text = "Type E Thermocouple Reference Table"
        Call GetTypeE()
      Case "TypeR"
        lblDesc.Text = "Range : 0 ~ 1,750 °C"
        GridT1.Columns(2).HeaderText = "mV"
        Me.Text = "Type R Thermocouple Reference Table"
        Call GetTypeR()
      Case "TypeS"
        lblDesc.Text = "Range : 0 ~ 1,750 °C"
        GridT1.Columns(2).HeaderText = "mV"
        Me.Text = "Type S Thermocouple Reference Table"
        Call GetTypeS()
      Case "TypeB"
        lblDesc.Text = "Range : 0 ~ 1,800 °C"
        GridT1.Columns(2).HeaderText = "mV"
        Me.Text = "Type B Thermocouple Reference Table"
        Call GetTypeB()

      ' The thermistor cases write "Ohms" explicitly, even though it is the designer default. That
      ' keeps the header right if the default ever changes.
      Case "10K-2"
        lblDesc.Text = "Range : 0 ~ 100 °C"
        GridT1.Columns(2).HeaderText = "Ohms"
        Me.Text = "10K-2 Thermistor Output Table"
        Call Get10K_2()

      Case "10K-3"
        lblDesc.Text = "Range : 0 ~ 100 °C"
        GridT1.Columns(2).HeaderText = "Ohms"
        Me.Text = "10K-3 Thermistor Output Table"
        Call Get10K_3()

      Case "3K"
        lblDesc.Text = "Range : -20 ~ 100 °C"
        GridT1.Columns(2).HeaderText = "Ohms"
        Me.Text = "3K Thermistor Output Table"
        Call Get3K()

      ' The dot is part of the literal. The pass value must be exactly "2.252K", not a number
      ' formatted by culture.
      Case "2.252K"
        lblDesc.Text = "Range : -20 ~ 100 °C"
        GridT1.Columns(2).HeaderText = "Ohms"
        Me.Text = "2.252K Thermistor Output Table"
        Call Get2_252K()

      Case "1K"
        lblDesc.Text = "Range : -40 ~ 100 °C"
        GridT1.Columns(2).HeaderText = "Ohms"
        Me.Text = "1K Thermistor Output Table"
        Call Get1K()
    End Select

    ' The wait cursor covers the time the Get routines spend filling rows.
    Me.Cursor = Cursors.Default

  End Sub

  ''' <summary>
  ''' Only the Escape key has an action here. Every other key passes through to the grid unchanged.
  ''' </summary>
  Private Sub frmHelpWide_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
    ' KeyPreview lets the form see Escape even while the grid has focus. The Escape character code
    ' equals Keys.Escape (27), so the comparison works.
    If Asc(e.KeyChar) = Keys.Escape Then
      Me.Close()
      ' When the form is shown with ShowDialog, Close only hides it, so this Dispose is what
      ' releases the form and its grid rows.
      Me.Dispose()
    End If
  End Sub


End Class

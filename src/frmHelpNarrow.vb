<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmHelpNarrow
    Inherits System.Windows.Forms.Form

    ' Thermistor output tables for the sensors that frmHelpWide does not cover (6.8K, 4.7K, 3.3K,
    ' 2.7K, 2.1K, 2K, 1.5K). ModuleSettingsForm2 (1019) and ModuleSettingsForm7 (1219) set f_sPass
    ' and call ShowDialog, as they do for frmHelpWide. Same layout as frmHelpWide: °C, °F, Ohms.

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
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
        Me.Column1.HeaderText = "°C"
        Me.Column1.Name = "Column1"
        Me.Column1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column1.Width = 50
        '
        'Column2
        '
        Me.Column2.HeaderText = "°F"
        Me.Column2.Name = "Column2"
        Me.Column2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column2.Width = 55
        '
        'Column3
        '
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
        'frmHelpNarrow
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(282, 668)
        Me.Controls.Add(Me.lblDesc)
        Me.Controls.Add(Me.GridT1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmHelpNarrow"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Thermistor Output Table"
        CType(Me.GridT1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GridT1 As System.Windows.Forms.DataGridView
    Friend WithEvents lblDesc As System.Windows.Forms.Label
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn

    ''' <summary>
    ''' Caller sets this before showing the form; Load reads it once to pick the table. A value
    ''' matching no case leaves the designer defaults and an empty grid.
    ''' </summary>
    Public f_sPass As String

    Private Sub frmHelpNarrow_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor
        Me.Width = 288
        Me.Height = 700
        GridT1.SetBounds(41, 40, 200, 604)
        lblDesc.Font = g_fFontA8
        GridT1.RowsDefaultCellStyle.Font = g_fFontA8
        GridT1.RowCount = 0

        ' Nominal resistance at 25 °C and the range each sensor is offered with in the type code
        ' lists of the 1019 and 1219 screens.
        Select Case f_sPass
            Case "6.8K"
                Call FillTable("6.8K", 6800, -10, 100)
            Case "4.7K"
                Call FillTable("4.7K", 4700, -10, 100)
            Case "3.3K"
                Call FillTable("3.3K", 3300, -20, 100)
            Case "2.7K"
                Call FillTable("2.7K", 2700, -20, 100)
            Case "2.1K"
                Call FillTable("2.1K", 2100, -30, 100)
            Case "2K"
                Call FillTable("2K", 2000, -30, 100)
            Case "1.5K"
                Call FillTable("1.5K", 1500, -40, 100)
        End Select

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' One row per whole degree Celsius from iFrom to iTo. The resistance is the nominal value at
    ''' 25 °C times the resistance ratio of the 3K thermistor curve that frmHelpWide lists (a
    ''' fit of ln(R/R25) on x = 1/T - 1/298.15 K to that table, within 0.1 % over -20 to 100 °C;
    ''' below -20 °C it is extended by the same fit).
    ''' </summary>
    Private Sub FillTable(ByVal sName As String, ByVal dR25 As Double, ByVal iFrom As Integer, ByVal iTo As Integer)
        Dim iRow As Integer
        Dim dX As Double
        Dim dOhms As Double

        lblDesc.Text = "Range : " & iFrom & " ~ " & iTo & " °C"
        GridT1.Columns(2).HeaderText = "Ohms"
        Me.Text = sName & " Thermistor Output Table"

        With GridT1
            .RowCount = iTo - iFrom + 1
            For iRow = 0 To .RowCount - 1
                dX = 1 / (iFrom + iRow + 273.15) - 1 / 298.15
                dOhms = dR25 * Math.Exp(3899.1924 * dX - 141974.75 * dX * dX - 6126809.1 * dX * dX * dX)
                .Rows(iRow).Cells(0).Value = Format(iFrom + iRow, "##0.00")
                .Rows(iRow).Cells(1).Value = GetFahrenheit(iFrom + iRow)
                .Rows(iRow).Cells(2).Value = Format(dOhms, "#,##0.00")
                .Rows(iRow).Cells(0).Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                .Rows(iRow).Cells(1).Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                .Rows(iRow).Cells(2).Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            Next iRow
        End With
    End Sub

    Private Function GetFahrenheit(ByVal sngC As Single) As String
        Dim sngF As Single
        sngF = (sngC * 9 / 5) + 32
        GetFahrenheit = Format$(sngF, "######.##")
    End Function

    Private Sub frmHelpNarrow_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' KeyPreview lets the form see Escape even while the grid has focus.
        If Asc(e.KeyChar) = Keys.Escape Then
            Me.Close()
            Me.Dispose()
        End If
    End Sub

End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class NodePickerForm
    Inherits System.Windows.Forms.Form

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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ButtonPanel = New System.Windows.Forms.TableLayoutPanel()
        Me.OkButton = New System.Windows.Forms.Button()
        Me.CancelDialogButton = New System.Windows.Forms.Button()
        Me.PagesGrid = New System.Windows.Forms.DataGridView()
        Me.PageIdColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TitleColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SelectedColumn = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.KeyColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.DataSet = New PerformanceTrainerProDBDataSet()
        Me.TableAdapter = New OleDbTableAdapter()
        Me.ToolStrip = New System.Windows.Forms.ToolStrip()
        Me.ToolButton = New System.Windows.Forms.ToolStripButton()
        Me.ButtonPanel.SuspendLayout()
        CType(Me.PagesGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataSet, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip.SuspendLayout()
        Me.SuspendLayout()
        '
        'ButtonPanel
        '
        Me.ButtonPanel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonPanel.ColumnCount = 2
        Me.ButtonPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.ButtonPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.ButtonPanel.Controls.Add(Me.OkButton, 0, 0)
        Me.ButtonPanel.Controls.Add(Me.CancelDialogButton, 1, 0)
        Me.ButtonPanel.Location = New System.Drawing.Point(235, 434)
        Me.ButtonPanel.Name = "TableLayoutPanel1"
        Me.ButtonPanel.RowCount = 1
        Me.ButtonPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.ButtonPanel.Size = New System.Drawing.Size(146, 29)
        Me.ButtonPanel.TabIndex = 0
        '
        'OkButton
        '
        Me.OkButton.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OkButton.Location = New System.Drawing.Point(3, 3)
        Me.OkButton.Name = "btnOK"
        Me.OkButton.Size = New System.Drawing.Size(67, 23)
        Me.OkButton.TabIndex = 0
        Me.OkButton.Text = "&OK"
        '
        'CancelDialogButton
        '
        Me.CancelDialogButton.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.CancelDialogButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CancelDialogButton.Location = New System.Drawing.Point(76, 3)
        Me.CancelDialogButton.Name = "btnCancel"
        Me.CancelDialogButton.Size = New System.Drawing.Size(67, 23)
        Me.CancelDialogButton.TabIndex = 1
        Me.CancelDialogButton.Text = "&Cancel"
        '
        'PagesGrid
        '
        Me.PagesGrid.AllowUserToAddRows = False
        Me.PagesGrid.AllowUserToDeleteRows = False
        Me.PagesGrid.AutoGenerateColumns = False
        Me.PagesGrid.BackgroundColor = System.Drawing.SystemColors.Control
        Me.PagesGrid.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.PagesGrid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.PageIdColumn, Me.TitleColumn, Me.SelectedColumn, Me.KeyColumn})
        Me.PagesGrid.DataSource = Me.BindingSource
        Me.PagesGrid.Dock = System.Windows.Forms.DockStyle.Top
        Me.PagesGrid.Location = New System.Drawing.Point(0, 0)
        Me.PagesGrid.Name = "DataGridView1"
        Me.PagesGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.PagesGrid.Size = New System.Drawing.Size(393, 404)
        Me.PagesGrid.TabIndex = 2
        '
        'PageIdColumn
        '
        Me.PageIdColumn.DataPropertyName = StringResolver.ResolveString(-1776969683)
        Me.PageIdColumn.HeaderText = "Demand"
        Me.PageIdColumn.Name = "ID"
        '
        'TitleColumn
        '
        Me.TitleColumn.DataPropertyName = StringResolver.ResolveString(-1776969254)
        Me.TitleColumn.HeaderText = "Description"
        Me.TitleColumn.Name = "Description"
        '
        'SelectedColumn
        '
        Me.SelectedColumn.FalseValue = "0"
        Me.SelectedColumn.HeaderText = "Select"
        Me.SelectedColumn.Name = "Select"
        Me.SelectedColumn.TrueValue = "1"
        '
        'KeyColumn
        '
        Me.KeyColumn.DataPropertyName = StringResolver.ResolveString(-1776961199)
        Me.KeyColumn.HeaderText = "LongDescription"
        Me.KeyColumn.Name = "LongDescription"
        Me.KeyColumn.Visible = False
        '
        'BindingSource
        '
        Me.BindingSource.DataMember = StringResolver.ResolveString(-1776969708)
        Me.BindingSource.DataSource = Me.DataSet
        '
        'DataSet
        '
        Me.DataSet.DataSetName = "DmndCmp"
        Me.DataSet.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'TableAdapter
        '
        Me.TableAdapter.SetClearBeforeFill(True)
        '
        'ToolStrip
        '
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolButton})
        Me.ToolStrip.Location = New System.Drawing.Point(0, 404)
        Me.ToolStrip.Name = StringResolver.ResolveString(-1776956176)
        Me.ToolStrip.Size = New System.Drawing.Size(393, 25)
        Me.ToolStrip.TabIndex = 3
        Me.ToolStrip.Text = StringResolver.ResolveString(-1776956176)
        Me.ToolStrip.Visible = False
        '
        'ToolButton
        '
        Me.ToolButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolButton.Name = StringResolver.ResolveString(-1776956263)
        Me.ToolButton.Size = New System.Drawing.Size(41, 22)
        Me.ToolButton.Text = StringResolver.ResolveString(-1776956284)
        '
        'NodePickerForm
        '
        Me.AcceptButton = Me.OkButton
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.CancelDialogButton
        Me.ClientSize = New System.Drawing.Size(393, 475)
        Me.Controls.Add(Me.ToolStrip)
        Me.Controls.Add(Me.PagesGrid)
        Me.Controls.Add(Me.ButtonPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmDmndCmp"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Demand Code Selection"
        Me.ButtonPanel.ResumeLayout(False)
        CType(Me.PagesGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataSet, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ButtonPanel As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OkButton As System.Windows.Forms.Button
    Friend WithEvents CancelDialogButton As System.Windows.Forms.Button
    Friend WithEvents PagesGrid As System.Windows.Forms.DataGridView
    Friend WithEvents DataSet As PerformanceTrainerProDBDataSet
    Friend WithEvents BindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents TableAdapter As OleDbTableAdapter
    Friend WithEvents PageIdColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TitleColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SelectedColumn As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents KeyColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolButton As System.Windows.Forms.ToolStripButton
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ReportForm7
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal e As Boolean)
        Try
            If e AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(e)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ReportForm7))
        Me.qqqGridControl = New DevExpress.XtraGrid.GridControl()
        Me.qqqGridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.qqqHiddenID = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.qqqHiddenIdOfTypeAccommodation = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.qqqHiddenParameterOfTypeAccommodationPCGID = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.qqqHiddenParameterOfTypeAccommodationID = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.qqqColumnName = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.qqqColumnQuantity = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.qqqColumnDescription = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.qqqHiddenIdOfTypeAccommodation1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.qqqHiddenParameterOfTypeAccommodationPCGID1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.qqqOK = New DevExpress.XtraEditors.SimpleButton()
        Me.qqqCancel = New DevExpress.XtraEditors.SimpleButton()
        Me.qqqLabelCatalogueId = New System.Windows.Forms.Label()
        Me.PriceLabel = New System.Windows.Forms.Label()
        Me.qqqCatalogueId = New System.Windows.Forms.Label()
        Me.CodeLabel = New System.Windows.Forms.Label()
        CType(Me.qqqGridControl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.qqqGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'qqqGridControl
        '
        Me.qqqGridControl.Location = New System.Drawing.Point(7, 10)
        Me.qqqGridControl.MainView = Me.qqqGridView
        Me.qqqGridControl.Name = "qqqGridControl"
        Me.qqqGridControl.Size = New System.Drawing.Size(622, 329)
        Me.qqqGridControl.TabIndex = 454
        Me.qqqGridControl.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.qqqGridView})
        '
        'qqqGridView
        '
        Me.qqqGridView.Appearance.FocusedCell.BackColor = System.Drawing.Color.LightGreen
        Me.qqqGridView.Appearance.FocusedCell.Options.UseBackColor = True
        Me.qqqGridView.Appearance.HeaderPanel.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qqqGridView.Appearance.HeaderPanel.Options.UseFont = True
        Me.qqqGridView.Appearance.Row.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qqqGridView.Appearance.Row.Options.UseFont = True
        Me.qqqGridView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.qqqHiddenID, Me.qqqHiddenIdOfTypeAccommodation, Me.qqqHiddenParameterOfTypeAccommodationPCGID, Me.qqqHiddenParameterOfTypeAccommodationID, Me.qqqColumnName, Me.qqqColumnQuantity, Me.qqqColumnDescription, Me.qqqHiddenIdOfTypeAccommodation1, Me.qqqHiddenParameterOfTypeAccommodationPCGID1})
        Me.qqqGridView.GridControl = Me.qqqGridControl
        Me.qqqGridView.Name = "qqqGridView"
        Me.qqqGridView.OptionsNavigation.EnterMoveNextColumn = True
        Me.qqqGridView.OptionsView.ColumnAutoWidth = False
        Me.qqqGridView.OptionsView.ShowGroupPanel = False
        Me.qqqGridView.OptionsView.ShowIndicator = False
        '
        'qqqHiddenID
        '
        Me.qqqHiddenID.Caption = "ID"
        Me.qqqHiddenID.FieldName = "ID"
        Me.qqqHiddenID.Name = "qqqHiddenID"
        '
        'qqqHiddenIdOfTypeAccommodation
        '
        Me.qqqHiddenIdOfTypeAccommodation.Caption = "idHotel"
        Me.qqqHiddenIdOfTypeAccommodation.FieldName = "idHotel"
        Me.qqqHiddenIdOfTypeAccommodation.Name = "qqqHiddenIdOfTypeAccommodation"
        '
        'qqqHiddenParameterOfTypeAccommodationPCGID
        '
        Me.qqqHiddenParameterOfTypeAccommodationPCGID.Caption = "Název (ID)"
        Me.qqqHiddenParameterOfTypeAccommodationPCGID.FieldName = "idTypeAccommodation"
        Me.qqqHiddenParameterOfTypeAccommodationPCGID.Name = "qqqHiddenParameterOfTypeAccommodationPCGID"
        Me.qqqHiddenParameterOfTypeAccommodationPCGID.Width = 232
        '
        'qqqHiddenParameterOfTypeAccommodationID
        '
        Me.qqqHiddenParameterOfTypeAccommodationID.AppearanceCell.Options.UseTextOptions = True
        Me.qqqHiddenParameterOfTypeAccommodationID.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.qqqHiddenParameterOfTypeAccommodationID.AppearanceHeader.Options.UseTextOptions = True
        Me.qqqHiddenParameterOfTypeAccommodationID.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.qqqHiddenParameterOfTypeAccommodationID.Caption = "ID"
        Me.qqqHiddenParameterOfTypeAccommodationID.FieldName = "idParameterOfHotelAccommodatons"
        Me.qqqHiddenParameterOfTypeAccommodationID.Name = "qqqHiddenParameterOfTypeAccommodationID"
        Me.qqqHiddenParameterOfTypeAccommodationID.Width = 112
        '
        'qqqColumnName
        '
        Me.qqqColumnName.Caption = "Název"
        Me.qqqColumnName.FieldName = "Name"
        Me.qqqColumnName.Name = "qqqColumnName"
        Me.qqqColumnName.Visible = True
        Me.qqqColumnName.VisibleIndex = 0
        Me.qqqColumnName.Width = 161
        '
        'qqqColumnQuantity
        '
        Me.qqqColumnQuantity.Caption = "Kapacita na jednotku"
        Me.qqqColumnQuantity.FieldName = "FromDate"
        Me.qqqColumnQuantity.Name = "qqqColumnQuantity"
        Me.qqqColumnQuantity.Visible = True
        Me.qqqColumnQuantity.VisibleIndex = 1
        Me.qqqColumnQuantity.Width = 107
        '
        'qqqColumnDescription
        '
        Me.qqqColumnDescription.Caption = "Cena"
        Me.qqqColumnDescription.FieldName = "ToDate"
        Me.qqqColumnDescription.Name = "qqqColumnDescription"
        Me.qqqColumnDescription.Visible = True
        Me.qqqColumnDescription.VisibleIndex = 2
        Me.qqqColumnDescription.Width = 104
        '
        'qqqHiddenIdOfTypeAccommodation1
        '
        Me.qqqHiddenIdOfTypeAccommodation1.Caption = "Unit"
        Me.qqqHiddenIdOfTypeAccommodation1.FieldName = "Unit"
        Me.qqqHiddenIdOfTypeAccommodation1.Name = "qqqHiddenIdOfTypeAccommodation1"
        Me.qqqHiddenIdOfTypeAccommodation1.Visible = True
        Me.qqqHiddenIdOfTypeAccommodation1.VisibleIndex = 3
        Me.qqqHiddenIdOfTypeAccommodation1.Width = 113
        '
        'qqqHiddenParameterOfTypeAccommodationPCGID1
        '
        Me.qqqHiddenParameterOfTypeAccommodationPCGID1.Caption = "Jednotka"
        Me.qqqHiddenParameterOfTypeAccommodationPCGID1.FieldName = "PCGID"
        Me.qqqHiddenParameterOfTypeAccommodationPCGID1.Name = "qqqHiddenParameterOfTypeAccommodationPCGID1"
        Me.qqqHiddenParameterOfTypeAccommodationPCGID1.Visible = True
        Me.qqqHiddenParameterOfTypeAccommodationPCGID1.VisibleIndex = 4
        Me.qqqHiddenParameterOfTypeAccommodationPCGID1.Width = 129
        '
        'qqqOK
        '
        Me.qqqOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.qqqOK.Appearance.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qqqOK.Appearance.Options.UseFont = True
        Me.qqqOK.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
        Me.qqqOK.ImageOptions.Image = CType(resources.GetObject("qqqOK.ImageOptions.Image"), System.Drawing.Image)
        Me.qqqOK.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.qqqOK.Location = New System.Drawing.Point(7, 346)
        Me.qqqOK.Name = "qqqOK"
        Me.qqqOK.Size = New System.Drawing.Size(88, 32)
        Me.qqqOK.TabIndex = 457
        Me.qqqOK.Text = "&OK"
        '
        'qqqCancel
        '
        Me.qqqCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.qqqCancel.Appearance.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qqqCancel.Appearance.Options.UseFont = True
        Me.qqqCancel.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
        Me.qqqCancel.ImageOptions.Image = CType(resources.GetObject("qqqCancel.ImageOptions.Image"), System.Drawing.Image)
        Me.qqqCancel.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.qqqCancel.Location = New System.Drawing.Point(102, 346)
        Me.qqqCancel.Name = "qqqCancel"
        Me.qqqCancel.Size = New System.Drawing.Size(82, 32)
        Me.qqqCancel.TabIndex = 456
        Me.qqqCancel.Text = "&Zrušit"
        '
        'qqqLabelCatalogueId
        '
        Me.qqqLabelCatalogueId.AutoSize = True
        Me.qqqLabelCatalogueId.Location = New System.Drawing.Point(68, 132)
        Me.qqqLabelCatalogueId.Name = "qqqLabelCatalogueId"
        Me.qqqLabelCatalogueId.Size = New System.Drawing.Size(29, 13)
        Me.qqqLabelCatalogueId.TabIndex = 458
        Me.qqqLabelCatalogueId.Text = "idParameterOfHotelAccommodatons"
        Me.qqqLabelCatalogueId.Visible = False
        '
        'PriceLabel
        '
        Me.PriceLabel.AutoSize = True
        Me.PriceLabel.Location = New System.Drawing.Point(68, 155)
        Me.PriceLabel.Name = "qqqLabelHotelAccommodationsPCGID"
        Me.PriceLabel.Size = New System.Drawing.Size(30, 13)
        Me.PriceLabel.TabIndex = 459
        Me.PriceLabel.Text = "idTypeAccommodation"
        Me.PriceLabel.Visible = False
        '
        'qqqCatalogueId
        '
        Me.qqqCatalogueId.AutoSize = True
        Me.qqqCatalogueId.Location = New System.Drawing.Point(68, 178)
        Me.qqqCatalogueId.Name = "qqqCatalogueId"
        Me.qqqCatalogueId.Size = New System.Drawing.Size(50, 13)
        Me.qqqCatalogueId.TabIndex = 460
        Me.qqqCatalogueId.Text = "idHotel"
        Me.qqqCatalogueId.Visible = False
        '
        'CodeLabel
        '
        Me.CodeLabel.AutoSize = True
        Me.CodeLabel.Location = New System.Drawing.Point(68, 204)
        Me.CodeLabel.Name = "qqqHiddenIDOfHotel"
        Me.CodeLabel.Size = New System.Drawing.Size(23, 13)
        Me.CodeLabel.TabIndex = 461
        Me.CodeLabel.Text = "ID"
        Me.CodeLabel.Visible = False
        '
        'NewSubClassificationOfTheHotelForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(637, 385)
        Me.Controls.Add(Me.CodeLabel)
        Me.Controls.Add(Me.qqqCatalogueId)
        Me.Controls.Add(Me.PriceLabel)
        Me.Controls.Add(Me.qqqLabelCatalogueId)
        Me.Controls.Add(Me.qqqOK)
        Me.Controls.Add(Me.qqqCancel)
        Me.Controls.Add(Me.qqqGridControl)
        Me.Name = "NewSubClassificationOfTheHotelForm"
        Me.Text = "Úprava a výpočet ubytování"
        CType(Me.qqqGridControl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.qqqGridView, System.ComponentModel.ISupportInitialize).EndInit()
        AddHandler Me.qqqOK.Click, AddressOf Me.qqqSave
        AddHandler Me.qqqCancel.Click, AddressOf Me.qqqVypocet
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend qqqGridControl As DevExpress.XtraGrid.GridControl
    Friend qqqGridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend qqqHiddenID As DevExpress.XtraGrid.Columns.GridColumn
    Friend qqqHiddenIdOfTypeAccommodation As DevExpress.XtraGrid.Columns.GridColumn
    Friend qqqHiddenParameterOfTypeAccommodationPCGID As DevExpress.XtraGrid.Columns.GridColumn
    Friend qqqHiddenParameterOfTypeAccommodationID As DevExpress.XtraGrid.Columns.GridColumn
    Friend qqqColumnName As DevExpress.XtraGrid.Columns.GridColumn
    Friend qqqOK As DevExpress.XtraEditors.SimpleButton
    Friend qqqCancel As DevExpress.XtraEditors.SimpleButton
    Friend qqqLabelCatalogueId As System.Windows.Forms.Label
    Friend PriceLabel As System.Windows.Forms.Label
    Friend qqqCatalogueId As System.Windows.Forms.Label
    Friend CodeLabel As System.Windows.Forms.Label
    Friend qqqColumnQuantity As DevExpress.XtraGrid.Columns.GridColumn
    Friend qqqColumnDescription As DevExpress.XtraGrid.Columns.GridColumn
    Friend qqqHiddenIdOfTypeAccommodation1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend qqqHiddenParameterOfTypeAccommodationPCGID1 As DevExpress.XtraGrid.Columns.GridColumn
End Class

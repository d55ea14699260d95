<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SalesReport3
    Inherits DevExpress.XtraReports.UI.XtraReport

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Report Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        components = New System.ComponentModel.Container()
        Dim SelectQuery1 As New DevExpress.DataAccess.Sql.SelectQuery()
        Dim Column1 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression1 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Table1 As New DevExpress.DataAccess.Sql.Table()
        Dim Column2 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression2 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column3 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression3 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column4 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression4 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column5 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression5 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column6 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression6 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column7 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression7 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column8 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression8 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column9 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression9 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column10 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression10 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column11 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression11 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column12 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression12 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column13 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression13 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column14 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression14 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column15 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression15 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column16 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression16 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column17 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression17 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column18 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression18 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column19 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression19 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column20 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression20 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column21 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression21 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column22 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression22 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column23 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression23 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column24 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression24 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column25 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression25 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column26 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression26 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column27 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression27 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column28 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression28 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column29 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression29 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column30 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression30 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column31 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression31 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column32 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression32 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column33 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression33 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column34 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression34 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column35 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression35 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column36 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression36 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column37 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression37 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column38 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression38 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column39 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression39 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column40 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression40 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column41 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression41 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column42 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression42 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column43 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression43 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column44 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression44 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column45 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression45 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column46 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression46 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column47 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression47 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column48 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression48 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column49 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression49 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column50 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression50 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column51 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression51 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column52 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression52 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column53 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression53 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column54 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression54 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column55 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression55 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column56 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression56 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column57 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression57 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column58 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression58 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column59 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression59 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column60 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression60 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column61 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression61 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column62 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression62 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column63 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression63 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column64 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression64 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column65 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression65 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column66 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression66 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column67 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression67 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column68 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression68 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column69 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression69 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column70 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression70 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column71 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression71 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column72 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression72 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column73 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression73 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column74 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression74 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column75 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression75 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column76 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression76 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column77 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression77 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column78 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression78 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column79 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression79 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column80 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression80 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column81 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression81 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column82 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression82 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column83 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression83 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column84 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression84 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column85 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression85 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column86 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression86 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column87 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression87 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column88 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression88 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column89 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression89 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column90 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression90 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column91 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression91 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column92 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression92 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column93 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression93 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column94 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression94 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column95 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression95 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column96 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression96 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column97 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression97 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column98 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression98 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column99 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression99 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column100 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression100 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column101 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression101 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column102 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression102 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column103 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression103 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column104 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression104 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column105 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression105 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column106 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression106 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column107 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression107 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column108 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression108 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column109 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression109 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column110 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression110 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column111 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression111 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column112 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression112 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column113 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression113 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column114 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression114 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column115 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression115 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column116 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression116 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column117 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression117 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column118 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression118 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column119 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression119 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column120 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression120 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column121 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression121 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column122 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression122 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column123 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression123 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column124 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression124 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column125 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression125 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column126 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression126 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column127 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression127 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column128 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression128 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column129 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression129 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column130 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression130 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column131 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression131 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column132 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression132 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column133 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression133 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column134 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression134 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column135 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression135 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column136 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression136 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column137 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression137 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column138 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression138 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column139 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression139 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column140 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression140 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column141 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression141 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column142 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression142 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column143 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression143 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column144 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression144 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column145 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression145 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column146 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression146 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column147 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression147 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column148 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression148 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column149 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression149 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column150 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression150 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column151 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression151 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column152 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression152 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column153 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression153 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column154 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression154 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column155 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression155 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column156 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression156 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column157 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression157 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column158 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression158 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column159 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression159 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column160 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression160 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column161 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression161 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column162 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression162 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column163 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression163 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column164 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression164 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column165 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression165 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column166 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression166 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column167 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression167 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column168 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression168 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column169 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression169 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column170 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression170 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column171 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression171 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column172 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression172 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column173 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression173 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column174 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression174 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column175 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression175 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column176 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression176 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column177 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression177 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column178 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression178 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column179 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression179 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column180 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression180 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column181 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression181 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column182 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression182 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column183 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression183 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column184 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression184 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column185 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression185 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column186 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression186 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column187 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression187 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column188 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression188 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column189 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression189 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column190 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression190 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column191 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression191 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column192 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression192 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column193 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression193 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column194 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression194 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column195 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression195 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column196 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression196 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column197 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression197 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column198 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression198 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column199 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression199 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column200 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression200 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column201 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression201 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column202 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression202 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column203 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression203 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column204 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression204 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column205 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression205 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column206 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression206 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column207 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression207 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column208 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression208 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column209 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression209 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column210 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression210 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column211 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression211 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column212 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression212 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column213 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression213 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column214 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression214 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column215 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression215 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column216 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression216 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column217 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression217 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column218 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression218 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column219 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression219 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column220 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression220 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column221 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression221 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column222 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression222 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column223 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression223 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column224 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression224 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column225 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression225 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column226 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression226 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column227 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression227 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column228 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression228 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column229 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression229 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column230 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression230 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column231 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression231 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column232 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression232 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column233 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression233 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column234 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression234 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column235 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression235 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column236 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression236 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column237 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression237 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column238 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression238 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column239 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression239 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column240 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression240 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column241 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression241 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column242 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression242 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column243 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression243 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column244 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression244 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column245 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression245 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column246 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression246 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column247 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression247 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim Column248 As New DevExpress.DataAccess.Sql.Column()
        Dim ColumnExpression248 As New DevExpress.DataAccess.Sql.ColumnExpression()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SalesReport3))
        Me.DetailArea = New DevExpress.XtraReports.UI.DetailBand()
        Me.CodeLabel = New DevExpress.XtraReports.UI.XRLabel()
        Me.NameLabel = New DevExpress.XtraReports.UI.XRLabel()
        Me.AddressLabel = New DevExpress.XtraReports.UI.XRLabel()
        Me.CustomerLabel = New DevExpress.XtraReports.UI.XRLabel()
        Me.SubtitleLabel = New DevExpress.XtraReports.UI.XRLabel()
        Me.CaptionLabel = New DevExpress.XtraReports.UI.XRLabel()
        Me.MainTable = New DevExpress.XtraReports.UI.XRTable()
        Me.DateLabel = New DevExpress.XtraReports.UI.XRLabel()
        Me.TopMargin = New DevExpress.XtraReports.UI.TopMarginBand()
        Me.BottomMargin = New DevExpress.XtraReports.UI.BottomMarginBand()
        Me.PageNumberInfo = New DevExpress.XtraReports.UI.XRPageInfo()
        Me.DateInfo = New DevExpress.XtraReports.UI.XRPageInfo()
        Me.SqlSource = New DevExpress.DataAccess.Sql.SqlDataSource(Me.components)
        Me.ReportHeader = New DevExpress.XtraReports.UI.ReportHeaderBand()
        Me.TitleLabel = New DevExpress.XtraReports.UI.XRLabel()
        Me.HeaderRow = New DevExpress.XtraReports.UI.XRTableRow()
        Me.FirstHeaderCell = New DevExpress.XtraReports.UI.XRTableCell()
        Me.SecondHeaderCell = New DevExpress.XtraReports.UI.XRTableCell()
        Me.ThirdHeaderCell = New DevExpress.XtraReports.UI.XRTableCell()
        Me.TitleStyle = New DevExpress.XtraReports.UI.XRControlStyle()
        Me.OddRowStyle = New DevExpress.XtraReports.UI.XRControlStyle()
        Me.PageInfoStyle = New DevExpress.XtraReports.UI.XRControlStyle()
        Me.DetailReport = New DevExpress.XtraReports.UI.DetailReportBand()
        Me.GroupedDetail = New DevExpress.XtraReports.UI.DetailBand()
        Me.LineTotalLabel = New DevExpress.XtraReports.UI.XRLabel()
        Me.UnitPriceLabel = New DevExpress.XtraReports.UI.XRLabel()
        Me.QuantityLabel = New DevExpress.XtraReports.UI.XRLabel()
        Me.ProductNameLabel = New DevExpress.XtraReports.UI.XRLabel()
        Me.ColorLabel = New DevExpress.XtraReports.UI.XRLabel()
        Me.SizeLabel = New DevExpress.XtraReports.UI.XRLabel()
        Me.DetailTable = New DevExpress.XtraReports.UI.XRTable()
        Me.DetailRow = New DevExpress.XtraReports.UI.XRTableRow()
        Me.QuantityCell = New DevExpress.XtraReports.UI.XRTableCell()
        Me.AmountCell = New DevExpress.XtraReports.UI.XRTableCell()
        Me.GroupHeader = New DevExpress.XtraReports.UI.GroupHeaderBand()
        Me.HeaderAmountLabel = New DevExpress.XtraReports.UI.XRLabel()
        Me.HeaderPriceLabel = New DevExpress.XtraReports.UI.XRLabel()
        Me.HeaderQtyLabel = New DevExpress.XtraReports.UI.XRLabel()
        Me.HeaderNameLabel = New DevExpress.XtraReports.UI.XRLabel()
        Me.HeaderColorLabel = New DevExpress.XtraReports.UI.XRLabel()
        Me.HeaderSizeLabel = New DevExpress.XtraReports.UI.XRLabel()
        Me.HeaderCodeLabel = New DevExpress.XtraReports.UI.XRLabel()
        Me.HeaderLabel = New DevExpress.XtraReports.UI.XRLabel()
        Me.GroupFooter = New DevExpress.XtraReports.UI.GroupFooterBand()
        Me.RuleLine = New DevExpress.XtraReports.UI.XRLine()
        Me.GrandTotalLabel = New DevExpress.XtraReports.UI.XRLabel()
        Me.FooterQtyLabel = New DevExpress.XtraReports.UI.XRLabel()
        Me.FooterPriceLabel = New DevExpress.XtraReports.UI.XRLabel()
        Me.FooterAmountLabel = New DevExpress.XtraReports.UI.XRLabel()
        Me.TotalQty = New DevExpress.XtraReports.UI.CalculatedField()
        Me.TotalAmount = New DevExpress.XtraReports.UI.CalculatedField()
        CType(Me.MainTable, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DetailTable, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'DetailArea
        '
        Me.DetailArea.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.CodeLabel, Me.NameLabel, Me.AddressLabel, Me.CustomerLabel, Me.SubtitleLabel, Me.CaptionLabel, Me.MainTable, Me.DateLabel})
        Me.DetailArea.HeightF = 144.7917!
        Me.DetailArea.KeepTogether = True
        Me.DetailArea.KeepTogetherWithDetailReports = True
        Me.DetailArea.Name = ""
        Me.DetailArea.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100.0!)
        Me.DetailArea.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'CodeLabel
        '
        Me.CodeLabel.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("", Nothing, "")})
        Me.CodeLabel.LocationFloat = New DevExpress.Utils.PointFloat(6.00001!, 114.7083!)
        Me.CodeLabel.Name = ""
        Me.CodeLabel.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.CodeLabel.SizeF = New System.Drawing.SizeF(378.125!, 23.0!)
        Me.CodeLabel.Text = ""
        '
        'NameLabel
        '
        Me.NameLabel.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("", Nothing, "")})
        Me.NameLabel.LocationFloat = New DevExpress.Utils.PointFloat(6.00001!, 91.70831!)
        Me.NameLabel.Name = ""
        Me.NameLabel.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.NameLabel.SizeF = New System.Drawing.SizeF(378.125!, 23.0!)
        Me.NameLabel.Text = ""
        '
        'AddressLabel
        '
        Me.AddressLabel.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("", Nothing, "")})
        Me.AddressLabel.LocationFloat = New DevExpress.Utils.PointFloat(6.00001!, 68.70833!)
        Me.AddressLabel.Name = ""
        Me.AddressLabel.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.AddressLabel.SizeF = New System.Drawing.SizeF(378.125!, 23.0!)
        Me.AddressLabel.Text = ""
        '
        'CustomerLabel
        '
        Me.CustomerLabel.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("", Nothing, "", "")})
        Me.CustomerLabel.LocationFloat = New DevExpress.Utils.PointFloat(71.99999!, 32.99999!)
        Me.CustomerLabel.Name = ""
        Me.CustomerLabel.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.CustomerLabel.SizeF = New System.Drawing.SizeF(128.125!, 23.0!)
        Me.CustomerLabel.Text = ""
        '
        'SubtitleLabel
        '
        Me.SubtitleLabel.LocationFloat = New DevExpress.Utils.PointFloat(71.99999!, 10.00001!)
        Me.SubtitleLabel.Name = ""
        Me.SubtitleLabel.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.SubtitleLabel.SizeF = New System.Drawing.SizeF(128.125!, 23.0!)
        Me.SubtitleLabel.Text = ""
        '
        'CaptionLabel
        '
        Me.CaptionLabel.LocationFloat = New DevExpress.Utils.PointFloat(6.00001!, 32.99999!)
        Me.CaptionLabel.Name = ""
        Me.CaptionLabel.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.CaptionLabel.SizeF = New System.Drawing.SizeF(62.5!, 23.0!)
        Me.CaptionLabel.Text = ""
        '
        'MainTable
        '
        Me.MainTable.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 0.0!)
        Me.MainTable.Name = ""
        Me.MainTable.OddStyleName = ""
        Me.MainTable.SizeF = New System.Drawing.SizeF(300.0!, 2.0!)
        '
        'DateLabel
        '
        Me.DateLabel.LocationFloat = New DevExpress.Utils.PointFloat(6.00001!, 10.00001!)
        Me.DateLabel.Name = ""
        Me.DateLabel.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.DateLabel.SizeF = New System.Drawing.SizeF(62.5!, 23.0!)
        Me.DateLabel.Text = ""
        '
        'TopMargin
        '
        Me.TopMargin.HeightF = 55.0!
        Me.TopMargin.Name = ""
        Me.TopMargin.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100.0!)
        Me.TopMargin.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'BottomMargin
        '
        Me.BottomMargin.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.PageNumberInfo, Me.DateInfo})
        Me.BottomMargin.HeightF = 100.0!
        Me.BottomMargin.Name = ""
        Me.BottomMargin.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100.0!)
        Me.BottomMargin.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'PageNumberInfo
        '
        Me.PageNumberInfo.LocationFloat = New DevExpress.Utils.PointFloat(6.0!, 6.0!)
        Me.PageNumberInfo.Name = ""
        Me.PageNumberInfo.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.PageNumberInfo.PageInfo = DevExpress.XtraPrinting.PageInfo.DateTime
        Me.PageNumberInfo.SizeF = New System.Drawing.SizeF(313.0!, 23.0!)
        Me.PageNumberInfo.StyleName = ""
        '
        'DateInfo
        '
        Me.DateInfo.Format = ""
        Me.DateInfo.LocationFloat = New DevExpress.Utils.PointFloat(331.0!, 6.0!)
        Me.DateInfo.Name = ""
        Me.DateInfo.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.DateInfo.SizeF = New System.Drawing.SizeF(313.0!, 23.0!)
        Me.DateInfo.StyleName = ""
        Me.DateInfo.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopRight
        '
        'SqlSource
        '
        Me.SqlSource.ConnectionName = ""
        Me.SqlSource.Name = ""
        ColumnExpression1.ColumnName = ""
        Table1.Name = ""
        ColumnExpression1.Table = Table1
        Column1.Expression = ColumnExpression1
        ColumnExpression2.ColumnName = ""
        ColumnExpression2.Table = Table1
        Column2.Expression = ColumnExpression2
        ColumnExpression3.ColumnName = ""
        ColumnExpression3.Table = Table1
        Column3.Expression = ColumnExpression3
        ColumnExpression4.ColumnName = ""
        ColumnExpression4.Table = Table1
        Column4.Expression = ColumnExpression4
        ColumnExpression5.ColumnName = ""
        ColumnExpression5.Table = Table1
        Column5.Expression = ColumnExpression5
        ColumnExpression6.ColumnName = ""
        ColumnExpression6.Table = Table1
        Column6.Expression = ColumnExpression6
        ColumnExpression7.ColumnName = ""
        ColumnExpression7.Table = Table1
        Column7.Expression = ColumnExpression7
        ColumnExpression8.ColumnName = ""
        ColumnExpression8.Table = Table1
        Column8.Expression = ColumnExpression8
        ColumnExpression9.ColumnName = ""
        ColumnExpression9.Table = Table1
        Column9.Expression = ColumnExpression9
        ColumnExpression10.ColumnName = ""
        ColumnExpression10.Table = Table1
        Column10.Expression = ColumnExpression10
        ColumnExpression11.ColumnName = ""
        ColumnExpression11.Table = Table1
        Column11.Expression = ColumnExpression11
        ColumnExpression12.ColumnName = ""
        ColumnExpression12.Table = Table1
        Column12.Expression = ColumnExpression12
        ColumnExpression13.ColumnName = ""
        ColumnExpression13.Table = Table1
        Column13.Expression = ColumnExpression13
        ColumnExpression14.ColumnName = ""
        ColumnExpression14.Table = Table1
        Column14.Expression = ColumnExpression14
        ColumnExpression15.ColumnName = ""
        ColumnExpression15.Table = Table1
        Column15.Expression = ColumnExpression15
        ColumnExpression16.ColumnName = ""
        ColumnExpression16.Table = Table1
        Column16.Expression = ColumnExpression16
        ColumnExpression17.ColumnName = ""
        ColumnExpression17.Table = Table1
        Column17.Expression = ColumnExpression17
        ColumnExpression18.ColumnName = ""
        ColumnExpression18.Table = Table1
        Column18.Expression = ColumnExpression18
        ColumnExpression19.ColumnName = ""
        ColumnExpression19.Table = Table1
        Column19.Expression = ColumnExpression19
        ColumnExpression20.ColumnName = ""
        ColumnExpression20.Table = Table1
        Column20.Expression = ColumnExpression20
        ColumnExpression21.ColumnName = ""
        ColumnExpression21.Table = Table1
        Column21.Expression = ColumnExpression21
        ColumnExpression22.ColumnName = ""
        ColumnExpression22.Table = Table1
        Column22.Expression = ColumnExpression22
        ColumnExpression23.ColumnName = ""
        ColumnExpression23.Table = Table1
        Column23.Expression = ColumnExpression23
        ColumnExpression24.ColumnName = ""
        ColumnExpression24.Table = Table1
        Column24.Expression = ColumnExpression24
        ColumnExpression25.ColumnName = ""
        ColumnExpression25.Table = Table1
        Column25.Expression = ColumnExpression25
        ColumnExpression26.ColumnName = ""
        ColumnExpression26.Table = Table1
        Column26.Expression = ColumnExpression26
        ColumnExpression27.ColumnName = ""
        ColumnExpression27.Table = Table1
        Column27.Expression = ColumnExpression27
        ColumnExpression28.ColumnName = ""
        ColumnExpression28.Table = Table1
        Column28.Expression = ColumnExpression28
        ColumnExpression29.ColumnName = ""
        ColumnExpression29.Table = Table1
        Column29.Expression = ColumnExpression29
        ColumnExpression30.ColumnName = ""
        ColumnExpression30.Table = Table1
        Column30.Expression = ColumnExpression30
        ColumnExpression31.ColumnName = ""
        ColumnExpression31.Table = Table1
        Column31.Expression = ColumnExpression31
        ColumnExpression32.ColumnName = ""
        ColumnExpression32.Table = Table1
        Column32.Expression = ColumnExpression32
        ColumnExpression33.ColumnName = ""
        ColumnExpression33.Table = Table1
        Column33.Expression = ColumnExpression33
        ColumnExpression34.ColumnName = ""
        ColumnExpression34.Table = Table1
        Column34.Expression = ColumnExpression34
        ColumnExpression35.ColumnName = ""
        ColumnExpression35.Table = Table1
        Column35.Expression = ColumnExpression35
        ColumnExpression36.ColumnName = ""
        ColumnExpression36.Table = Table1
        Column36.Expression = ColumnExpression36
        ColumnExpression37.ColumnName = ""
        ColumnExpression37.Table = Table1
        Column37.Expression = ColumnExpression37
        ColumnExpression38.ColumnName = ""
        ColumnExpression38.Table = Table1
        Column38.Expression = ColumnExpression38
        ColumnExpression39.ColumnName = ""
        ColumnExpression39.Table = Table1
        Column39.Expression = ColumnExpression39
        ColumnExpression40.ColumnName = ""
        ColumnExpression40.Table = Table1
        Column40.Expression = ColumnExpression40
        ColumnExpression41.ColumnName = ""
        ColumnExpression41.Table = Table1
        Column41.Expression = ColumnExpression41
        ColumnExpression42.ColumnName = ""
        ColumnExpression42.Table = Table1
        Column42.Expression = ColumnExpression42
        ColumnExpression43.ColumnName = ""
        ColumnExpression43.Table = Table1
        Column43.Expression = ColumnExpression43
        ColumnExpression44.ColumnName = ""
        ColumnExpression44.Table = Table1
        Column44.Expression = ColumnExpression44
        ColumnExpression45.ColumnName = ""
        ColumnExpression45.Table = Table1
        Column45.Expression = ColumnExpression45
        ColumnExpression46.ColumnName = ""
        ColumnExpression46.Table = Table1
        Column46.Expression = ColumnExpression46
        ColumnExpression47.ColumnName = ""
        ColumnExpression47.Table = Table1
        Column47.Expression = ColumnExpression47
        ColumnExpression48.ColumnName = ""
        ColumnExpression48.Table = Table1
        Column48.Expression = ColumnExpression48
        ColumnExpression49.ColumnName = ""
        ColumnExpression49.Table = Table1
        Column49.Expression = ColumnExpression49
        ColumnExpression50.ColumnName = ""
        ColumnExpression50.Table = Table1
        Column50.Expression = ColumnExpression50
        ColumnExpression51.ColumnName = ""
        ColumnExpression51.Table = Table1
        Column51.Expression = ColumnExpression51
        ColumnExpression52.ColumnName = ""
        ColumnExpression52.Table = Table1
        Column52.Expression = ColumnExpression52
        ColumnExpression53.ColumnName = ""
        ColumnExpression53.Table = Table1
        Column53.Expression = ColumnExpression53
        ColumnExpression54.ColumnName = ""
        ColumnExpression54.Table = Table1
        Column54.Expression = ColumnExpression54
        ColumnExpression55.ColumnName = ""
        ColumnExpression55.Table = Table1
        Column55.Expression = ColumnExpression55
        ColumnExpression56.ColumnName = ""
        ColumnExpression56.Table = Table1
        Column56.Expression = ColumnExpression56
        ColumnExpression57.ColumnName = ""
        ColumnExpression57.Table = Table1
        Column57.Expression = ColumnExpression57
        ColumnExpression58.ColumnName = ""
        ColumnExpression58.Table = Table1
        Column58.Expression = ColumnExpression58
        ColumnExpression59.ColumnName = ""
        ColumnExpression59.Table = Table1
        Column59.Expression = ColumnExpression59
        ColumnExpression60.ColumnName = ""
        ColumnExpression60.Table = Table1
        Column60.Expression = ColumnExpression60
        ColumnExpression61.ColumnName = ""
        ColumnExpression61.Table = Table1
        Column61.Expression = ColumnExpression61
        ColumnExpression62.ColumnName = ""
        ColumnExpression62.Table = Table1
        Column62.Expression = ColumnExpression62
        ColumnExpression63.ColumnName = ""
        ColumnExpression63.Table = Table1
        Column63.Expression = ColumnExpression63
        ColumnExpression64.ColumnName = ""
        ColumnExpression64.Table = Table1
        Column64.Expression = ColumnExpression64
        ColumnExpression65.ColumnName = ""
        ColumnExpression65.Table = Table1
        Column65.Expression = ColumnExpression65
        ColumnExpression66.ColumnName = ""
        ColumnExpression66.Table = Table1
        Column66.Expression = ColumnExpression66
        ColumnExpression67.ColumnName = ""
        ColumnExpression67.Table = Table1
        Column67.Expression = ColumnExpression67
        ColumnExpression68.ColumnName = ""
        ColumnExpression68.Table = Table1
        Column68.Expression = ColumnExpression68
        ColumnExpression69.ColumnName = ""
        ColumnExpression69.Table = Table1
        Column69.Expression = ColumnExpression69
        ColumnExpression70.ColumnName = ""
        ColumnExpression70.Table = Table1
        Column70.Expression = ColumnExpression70
        ColumnExpression71.ColumnName = ""
        ColumnExpression71.Table = Table1
        Column71.Expression = ColumnExpression71
        ColumnExpression72.ColumnName = ""
        ColumnExpression72.Table = Table1
        Column72.Expression = ColumnExpression72
        ColumnExpression73.ColumnName = ""
        ColumnExpression73.Table = Table1
        Column73.Expression = ColumnExpression73
        ColumnExpression74.ColumnName = ""
        ColumnExpression74.Table = Table1
        Column74.Expression = ColumnExpression74
        ColumnExpression75.ColumnName = ""
        ColumnExpression75.Table = Table1
        Column75.Expression = ColumnExpression75
        ColumnExpression76.ColumnName = ""
        ColumnExpression76.Table = Table1
        Column76.Expression = ColumnExpression76
        ColumnExpression77.ColumnName = ""
        ColumnExpression77.Table = Table1
        Column77.Expression = ColumnExpression77
        ColumnExpression78.ColumnName = ""
        ColumnExpression78.Table = Table1
        Column78.Expression = ColumnExpression78
        ColumnExpression79.ColumnName = ""
        ColumnExpression79.Table = Table1
        Column79.Expression = ColumnExpression79
        ColumnExpression80.ColumnName = ""
        ColumnExpression80.Table = Table1
        Column80.Expression = ColumnExpression80
        ColumnExpression81.ColumnName = ""
        ColumnExpression81.Table = Table1
        Column81.Expression = ColumnExpression81
        ColumnExpression82.ColumnName = ""
        ColumnExpression82.Table = Table1
        Column82.Expression = ColumnExpression82
        ColumnExpression83.ColumnName = ""
        ColumnExpression83.Table = Table1
        Column83.Expression = ColumnExpression83
        ColumnExpression84.ColumnName = ""
        ColumnExpression84.Table = Table1
        Column84.Expression = ColumnExpression84
        ColumnExpression85.ColumnName = ""
        ColumnExpression85.Table = Table1
        Column85.Expression = ColumnExpression85
        ColumnExpression86.ColumnName = ""
        ColumnExpression86.Table = Table1
        Column86.Expression = ColumnExpression86
        ColumnExpression87.ColumnName = ""
        ColumnExpression87.Table = Table1
        Column87.Expression = ColumnExpression87
        ColumnExpression88.ColumnName = ""
        ColumnExpression88.Table = Table1
        Column88.Expression = ColumnExpression88
        ColumnExpression89.ColumnName = ""
        ColumnExpression89.Table = Table1
        Column89.Expression = ColumnExpression89
        ColumnExpression90.ColumnName = ""
        ColumnExpression90.Table = Table1
        Column90.Expression = ColumnExpression90
        ColumnExpression91.ColumnName = ""
        ColumnExpression91.Table = Table1
        Column91.Expression = ColumnExpression91
        ColumnExpression92.ColumnName = ""
        ColumnExpression92.Table = Table1
        Column92.Expression = ColumnExpression92
        ColumnExpression93.ColumnName = ""
        ColumnExpression93.Table = Table1
        Column93.Expression = ColumnExpression93
        ColumnExpression94.ColumnName = ""
        ColumnExpression94.Table = Table1
        Column94.Expression = ColumnExpression94
        ColumnExpression95.ColumnName = ""
        ColumnExpression95.Table = Table1
        Column95.Expression = ColumnExpression95
        ColumnExpression96.ColumnName = ""
        ColumnExpression96.Table = Table1
        Column96.Expression = ColumnExpression96
        ColumnExpression97.ColumnName = ""
        ColumnExpression97.Table = Table1
        Column97.Expression = ColumnExpression97
        ColumnExpression98.ColumnName = ""
        ColumnExpression98.Table = Table1
        Column98.Expression = ColumnExpression98
        ColumnExpression99.ColumnName = ""
        ColumnExpression99.Table = Table1
        Column99.Expression = ColumnExpression99
        ColumnExpression100.ColumnName = ""
        ColumnExpression100.Table = Table1
        Column100.Expression = ColumnExpression100
        ColumnExpression101.ColumnName = ""
        ColumnExpression101.Table = Table1
        Column101.Expression = ColumnExpression101
        ColumnExpression102.ColumnName = ""
        ColumnExpression102.Table = Table1
        Column102.Expression = ColumnExpression102
        ColumnExpression103.ColumnName = ""
        ColumnExpression103.Table = Table1
        Column103.Expression = ColumnExpression103
        ColumnExpression104.ColumnName = ""
        ColumnExpression104.Table = Table1
        Column104.Expression = ColumnExpression104
        ColumnExpression105.ColumnName = ""
        ColumnExpression105.Table = Table1
        Column105.Expression = ColumnExpression105
        ColumnExpression106.ColumnName = ""
        ColumnExpression106.Table = Table1
        Column106.Expression = ColumnExpression106
        ColumnExpression107.ColumnName = ""
        ColumnExpression107.Table = Table1
        Column107.Expression = ColumnExpression107
        ColumnExpression108.ColumnName = ""
        ColumnExpression108.Table = Table1
        Column108.Expression = ColumnExpression108
        ColumnExpression109.ColumnName = ""
        ColumnExpression109.Table = Table1
        Column109.Expression = ColumnExpression109
        ColumnExpression110.ColumnName = ""
        ColumnExpression110.Table = Table1
        Column110.Expression = ColumnExpression110
        ColumnExpression111.ColumnName = ""
        ColumnExpression111.Table = Table1
        Column111.Expression = ColumnExpression111
        ColumnExpression112.ColumnName = ""
        ColumnExpression112.Table = Table1
        Column112.Expression = ColumnExpression112
        ColumnExpression113.ColumnName = ""
        ColumnExpression113.Table = Table1
        Column113.Expression = ColumnExpression113
        ColumnExpression114.ColumnName = ""
        ColumnExpression114.Table = Table1
        Column114.Expression = ColumnExpression114
        ColumnExpression115.ColumnName = ""
        ColumnExpression115.Table = Table1
        Column115.Expression = ColumnExpression115
        ColumnExpression116.ColumnName = ""
        ColumnExpression116.Table = Table1
        Column116.Expression = ColumnExpression116
        ColumnExpression117.ColumnName = ""
        ColumnExpression117.Table = Table1
        Column117.Expression = ColumnExpression117
        ColumnExpression118.ColumnName = ""
        ColumnExpression118.Table = Table1
        Column118.Expression = ColumnExpression118
        ColumnExpression119.ColumnName = ""
        ColumnExpression119.Table = Table1
        Column119.Expression = ColumnExpression119
        ColumnExpression120.ColumnName = ""
        ColumnExpression120.Table = Table1
        Column120.Expression = ColumnExpression120
        ColumnExpression121.ColumnName = ""
        ColumnExpression121.Table = Table1
        Column121.Expression = ColumnExpression121
        ColumnExpression122.ColumnName = ""
        ColumnExpression122.Table = Table1
        Column122.Expression = ColumnExpression122
        ColumnExpression123.ColumnName = ""
        ColumnExpression123.Table = Table1
        Column123.Expression = ColumnExpression123
        ColumnExpression124.ColumnName = ""
        ColumnExpression124.Table = Table1
        Column124.Expression = ColumnExpression124
        ColumnExpression125.ColumnName = ""
        ColumnExpression125.Table = Table1
        Column125.Expression = ColumnExpression125
        ColumnExpression126.ColumnName = ""
        ColumnExpression126.Table = Table1
        Column126.Expression = ColumnExpression126
        ColumnExpression127.ColumnName = ""
        ColumnExpression127.Table = Table1
        Column127.Expression = ColumnExpression127
        ColumnExpression128.ColumnName = ""
        ColumnExpression128.Table = Table1
        Column128.Expression = ColumnExpression128
        ColumnExpression129.ColumnName = ""
        ColumnExpression129.Table = Table1
        Column129.Expression = ColumnExpression129
        ColumnExpression130.ColumnName = ""
        ColumnExpression130.Table = Table1
        Column130.Expression = ColumnExpression130
        ColumnExpression131.ColumnName = ""
        ColumnExpression131.Table = Table1
        Column131.Expression = ColumnExpression131
        ColumnExpression132.ColumnName = ""
        ColumnExpression132.Table = Table1
        Column132.Expression = ColumnExpression132
        ColumnExpression133.ColumnName = ""
        ColumnExpression133.Table = Table1
        Column133.Expression = ColumnExpression133
        ColumnExpression134.ColumnName = ""
        ColumnExpression134.Table = Table1
        Column134.Expression = ColumnExpression134
        ColumnExpression135.ColumnName = ""
        ColumnExpression135.Table = Table1
        Column135.Expression = ColumnExpression135
        ColumnExpression136.ColumnName = ""
        ColumnExpression136.Table = Table1
        Column136.Expression = ColumnExpression136
        ColumnExpression137.ColumnName = ""
        ColumnExpression137.Table = Table1
        Column137.Expression = ColumnExpression137
        ColumnExpression138.ColumnName = ""
        ColumnExpression138.Table = Table1
        Column138.Expression = ColumnExpression138
        ColumnExpression139.ColumnName = ""
        ColumnExpression139.Table = Table1
        Column139.Expression = ColumnExpression139
        ColumnExpression140.ColumnName = ""
        ColumnExpression140.Table = Table1
        Column140.Expression = ColumnExpression140
        ColumnExpression141.ColumnName = ""
        ColumnExpression141.Table = Table1
        Column141.Expression = ColumnExpression141
        ColumnExpression142.ColumnName = ""
        ColumnExpression142.Table = Table1
        Column142.Expression = ColumnExpression142
        ColumnExpression143.ColumnName = ""
        ColumnExpression143.Table = Table1
        Column143.Expression = ColumnExpression143
        ColumnExpression144.ColumnName = ""
        ColumnExpression144.Table = Table1
        Column144.Expression = ColumnExpression144
        ColumnExpression145.ColumnName = ""
        ColumnExpression145.Table = Table1
        Column145.Expression = ColumnExpression145
        ColumnExpression146.ColumnName = ""
        ColumnExpression146.Table = Table1
        Column146.Expression = ColumnExpression146
        ColumnExpression147.ColumnName = ""
        ColumnExpression147.Table = Table1
        Column147.Expression = ColumnExpression147
        ColumnExpression148.ColumnName = ""
        ColumnExpression148.Table = Table1
        Column148.Expression = ColumnExpression148
        ColumnExpression149.ColumnName = ""
        ColumnExpression149.Table = Table1
        Column149.Expression = ColumnExpression149
        ColumnExpression150.ColumnName = ""
        ColumnExpression150.Table = Table1
        Column150.Expression = ColumnExpression150
        ColumnExpression151.ColumnName = ""
        ColumnExpression151.Table = Table1
        Column151.Expression = ColumnExpression151
        ColumnExpression152.ColumnName = ""
        ColumnExpression152.Table = Table1
        Column152.Expression = ColumnExpression152
        ColumnExpression153.ColumnName = ""
        ColumnExpression153.Table = Table1
        Column153.Expression = ColumnExpression153
        ColumnExpression154.ColumnName = ""
        ColumnExpression154.Table = Table1
        Column154.Expression = ColumnExpression154
        ColumnExpression155.ColumnName = ""
        ColumnExpression155.Table = Table1
        Column155.Expression = ColumnExpression155
        ColumnExpression156.ColumnName = ""
        ColumnExpression156.Table = Table1
        Column156.Expression = ColumnExpression156
        ColumnExpression157.ColumnName = ""
        ColumnExpression157.Table = Table1
        Column157.Expression = ColumnExpression157
        ColumnExpression158.ColumnName = ""
        ColumnExpression158.Table = Table1
        Column158.Expression = ColumnExpression158
        ColumnExpression159.ColumnName = ""
        ColumnExpression159.Table = Table1
        Column159.Expression = ColumnExpression159
        ColumnExpression160.ColumnName = ""
        ColumnExpression160.Table = Table1
        Column160.Expression = ColumnExpression160
        ColumnExpression161.ColumnName = ""
        ColumnExpression161.Table = Table1
        Column161.Expression = ColumnExpression161
        ColumnExpression162.ColumnName = ""
        ColumnExpression162.Table = Table1
        Column162.Expression = ColumnExpression162
        ColumnExpression163.ColumnName = ""
        ColumnExpression163.Table = Table1
        Column163.Expression = ColumnExpression163
        ColumnExpression164.ColumnName = ""
        ColumnExpression164.Table = Table1
        Column164.Expression = ColumnExpression164
        ColumnExpression165.ColumnName = ""
        ColumnExpression165.Table = Table1
        Column165.Expression = ColumnExpression165
        ColumnExpression166.ColumnName = ""
        ColumnExpression166.Table = Table1
        Column166.Expression = ColumnExpression166
        ColumnExpression167.ColumnName = ""
        ColumnExpression167.Table = Table1
        Column167.Expression = ColumnExpression167
        ColumnExpression168.ColumnName = ""
        ColumnExpression168.Table = Table1
        Column168.Expression = ColumnExpression168
        ColumnExpression169.ColumnName = ""
        ColumnExpression169.Table = Table1
        Column169.Expression = ColumnExpression169
        ColumnExpression170.ColumnName = ""
        ColumnExpression170.Table = Table1
        Column170.Expression = ColumnExpression170
        ColumnExpression171.ColumnName = ""
        ColumnExpression171.Table = Table1
        Column171.Expression = ColumnExpression171
        ColumnExpression172.ColumnName = ""
        ColumnExpression172.Table = Table1
        Column172.Expression = ColumnExpression172
        ColumnExpression173.ColumnName = ""
        ColumnExpression173.Table = Table1
        Column173.Expression = ColumnExpression173
        ColumnExpression174.ColumnName = ""
        ColumnExpression174.Table = Table1
        Column174.Expression = ColumnExpression174
        ColumnExpression175.ColumnName = ""
        ColumnExpression175.Table = Table1
        Column175.Expression = ColumnExpression175
        ColumnExpression176.ColumnName = ""
        ColumnExpression176.Table = Table1
        Column176.Expression = ColumnExpression176
        ColumnExpression177.ColumnName = ""
        ColumnExpression177.Table = Table1
        Column177.Expression = ColumnExpression177
        ColumnExpression178.ColumnName = ""
        ColumnExpression178.Table = Table1
        Column178.Expression = ColumnExpression178
        ColumnExpression179.ColumnName = ""
        ColumnExpression179.Table = Table1
        Column179.Expression = ColumnExpression179
        ColumnExpression180.ColumnName = ""
        ColumnExpression180.Table = Table1
        Column180.Expression = ColumnExpression180
        ColumnExpression181.ColumnName = ""
        ColumnExpression181.Table = Table1
        Column181.Expression = ColumnExpression181
        ColumnExpression182.ColumnName = ""
        ColumnExpression182.Table = Table1
        Column182.Expression = ColumnExpression182
        ColumnExpression183.ColumnName = ""
        ColumnExpression183.Table = Table1
        Column183.Expression = ColumnExpression183
        ColumnExpression184.ColumnName = ""
        ColumnExpression184.Table = Table1
        Column184.Expression = ColumnExpression184
        ColumnExpression185.ColumnName = ""
        ColumnExpression185.Table = Table1
        Column185.Expression = ColumnExpression185
        ColumnExpression186.ColumnName = ""
        ColumnExpression186.Table = Table1
        Column186.Expression = ColumnExpression186
        ColumnExpression187.ColumnName = ""
        ColumnExpression187.Table = Table1
        Column187.Expression = ColumnExpression187
        ColumnExpression188.ColumnName = ""
        ColumnExpression188.Table = Table1
        Column188.Expression = ColumnExpression188
        ColumnExpression189.ColumnName = ""
        ColumnExpression189.Table = Table1
        Column189.Expression = ColumnExpression189
        ColumnExpression190.ColumnName = ""
        ColumnExpression190.Table = Table1
        Column190.Expression = ColumnExpression190
        ColumnExpression191.ColumnName = ""
        ColumnExpression191.Table = Table1
        Column191.Expression = ColumnExpression191
        ColumnExpression192.ColumnName = ""
        ColumnExpression192.Table = Table1
        Column192.Expression = ColumnExpression192
        ColumnExpression193.ColumnName = ""
        ColumnExpression193.Table = Table1
        Column193.Expression = ColumnExpression193
        ColumnExpression194.ColumnName = ""
        ColumnExpression194.Table = Table1
        Column194.Expression = ColumnExpression194
        ColumnExpression195.ColumnName = ""
        ColumnExpression195.Table = Table1
        Column195.Expression = ColumnExpression195
        ColumnExpression196.ColumnName = ""
        ColumnExpression196.Table = Table1
        Column196.Expression = ColumnExpression196
        ColumnExpression197.ColumnName = ""
        ColumnExpression197.Table = Table1
        Column197.Expression = ColumnExpression197
        ColumnExpression198.ColumnName = ""
        ColumnExpression198.Table = Table1
        Column198.Expression = ColumnExpression198
        ColumnExpression199.ColumnName = ""
        ColumnExpression199.Table = Table1
        Column199.Expression = ColumnExpression199
        ColumnExpression200.ColumnName = ""
        ColumnExpression200.Table = Table1
        Column200.Expression = ColumnExpression200
        ColumnExpression201.ColumnName = ""
        ColumnExpression201.Table = Table1
        Column201.Expression = ColumnExpression201
        ColumnExpression202.ColumnName = ""
        ColumnExpression202.Table = Table1
        Column202.Expression = ColumnExpression202
        ColumnExpression203.ColumnName = ""
        ColumnExpression203.Table = Table1
        Column203.Expression = ColumnExpression203
        ColumnExpression204.ColumnName = ""
        ColumnExpression204.Table = Table1
        Column204.Expression = ColumnExpression204
        ColumnExpression205.ColumnName = ""
        ColumnExpression205.Table = Table1
        Column205.Expression = ColumnExpression205
        ColumnExpression206.ColumnName = ""
        ColumnExpression206.Table = Table1
        Column206.Expression = ColumnExpression206
        ColumnExpression207.ColumnName = ""
        ColumnExpression207.Table = Table1
        Column207.Expression = ColumnExpression207
        ColumnExpression208.ColumnName = ""
        ColumnExpression208.Table = Table1
        Column208.Expression = ColumnExpression208
        ColumnExpression209.ColumnName = ""
        ColumnExpression209.Table = Table1
        Column209.Expression = ColumnExpression209
        ColumnExpression210.ColumnName = ""
        ColumnExpression210.Table = Table1
        Column210.Expression = ColumnExpression210
        ColumnExpression211.ColumnName = ""
        ColumnExpression211.Table = Table1
        Column211.Expression = ColumnExpression211
        ColumnExpression212.ColumnName = ""
        ColumnExpression212.Table = Table1
        Column212.Expression = ColumnExpression212
        ColumnExpression213.ColumnName = ""
        ColumnExpression213.Table = Table1
        Column213.Expression = ColumnExpression213
        ColumnExpression214.ColumnName = ""
        ColumnExpression214.Table = Table1
        Column214.Expression = ColumnExpression214
        ColumnExpression215.ColumnName = ""
        ColumnExpression215.Table = Table1
        Column215.Expression = ColumnExpression215
        ColumnExpression216.ColumnName = ""
        ColumnExpression216.Table = Table1
        Column216.Expression = ColumnExpression216
        ColumnExpression217.ColumnName = ""
        ColumnExpression217.Table = Table1
        Column217.Expression = ColumnExpression217
        ColumnExpression218.ColumnName = ""
        ColumnExpression218.Table = Table1
        Column218.Expression = ColumnExpression218
        ColumnExpression219.ColumnName = ""
        ColumnExpression219.Table = Table1
        Column219.Expression = ColumnExpression219
        ColumnExpression220.ColumnName = ""
        ColumnExpression220.Table = Table1
        Column220.Expression = ColumnExpression220
        ColumnExpression221.ColumnName = ""
        ColumnExpression221.Table = Table1
        Column221.Expression = ColumnExpression221
        ColumnExpression222.ColumnName = ""
        ColumnExpression222.Table = Table1
        Column222.Expression = ColumnExpression222
        ColumnExpression223.ColumnName = ""
        ColumnExpression223.Table = Table1
        Column223.Expression = ColumnExpression223
        ColumnExpression224.ColumnName = ""
        ColumnExpression224.Table = Table1
        Column224.Expression = ColumnExpression224
        ColumnExpression225.ColumnName = ""
        ColumnExpression225.Table = Table1
        Column225.Expression = ColumnExpression225
        ColumnExpression226.ColumnName = ""
        ColumnExpression226.Table = Table1
        Column226.Expression = ColumnExpression226
        ColumnExpression227.ColumnName = ""
        ColumnExpression227.Table = Table1
        Column227.Expression = ColumnExpression227
        ColumnExpression228.ColumnName = ""
        ColumnExpression228.Table = Table1
        Column228.Expression = ColumnExpression228
        ColumnExpression229.ColumnName = ""
        ColumnExpression229.Table = Table1
        Column229.Expression = ColumnExpression229
        ColumnExpression230.ColumnName = ""
        ColumnExpression230.Table = Table1
        Column230.Expression = ColumnExpression230
        ColumnExpression231.ColumnName = ""
        ColumnExpression231.Table = Table1
        Column231.Expression = ColumnExpression231
        ColumnExpression232.ColumnName = ""
        ColumnExpression232.Table = Table1
        Column232.Expression = ColumnExpression232
        ColumnExpression233.ColumnName = ""
        ColumnExpression233.Table = Table1
        Column233.Expression = ColumnExpression233
        ColumnExpression234.ColumnName = ""
        ColumnExpression234.Table = Table1
        Column234.Expression = ColumnExpression234
        ColumnExpression235.ColumnName = ""
        ColumnExpression235.Table = Table1
        Column235.Expression = ColumnExpression235
        ColumnExpression236.ColumnName = ""
        ColumnExpression236.Table = Table1
        Column236.Expression = ColumnExpression236
        ColumnExpression237.ColumnName = ""
        ColumnExpression237.Table = Table1
        Column237.Expression = ColumnExpression237
        ColumnExpression238.ColumnName = ""
        ColumnExpression238.Table = Table1
        Column238.Expression = ColumnExpression238
        ColumnExpression239.ColumnName = ""
        ColumnExpression239.Table = Table1
        Column239.Expression = ColumnExpression239
        ColumnExpression240.ColumnName = ""
        ColumnExpression240.Table = Table1
        Column240.Expression = ColumnExpression240
        ColumnExpression241.ColumnName = ""
        ColumnExpression241.Table = Table1
        Column241.Expression = ColumnExpression241
        ColumnExpression242.ColumnName = ""
        ColumnExpression242.Table = Table1
        Column242.Expression = ColumnExpression242
        ColumnExpression243.ColumnName = ""
        ColumnExpression243.Table = Table1
        Column243.Expression = ColumnExpression243
        ColumnExpression244.ColumnName = ""
        ColumnExpression244.Table = Table1
        Column244.Expression = ColumnExpression244
        ColumnExpression245.ColumnName = ""
        ColumnExpression245.Table = Table1
        Column245.Expression = ColumnExpression245
        ColumnExpression246.ColumnName = ""
        ColumnExpression246.Table = Table1
        Column246.Expression = ColumnExpression246
        ColumnExpression247.ColumnName = ""
        ColumnExpression247.Table = Table1
        Column247.Expression = ColumnExpression247
        ColumnExpression248.ColumnName = ""
        ColumnExpression248.Table = Table1
        Column248.Expression = ColumnExpression248
        SelectQuery1.Columns.Add(Column1)
        SelectQuery1.Columns.Add(Column2)
        SelectQuery1.Columns.Add(Column3)
        SelectQuery1.Columns.Add(Column4)
        SelectQuery1.Columns.Add(Column5)
        SelectQuery1.Columns.Add(Column6)
        SelectQuery1.Columns.Add(Column7)
        SelectQuery1.Columns.Add(Column8)
        SelectQuery1.Columns.Add(Column9)
        SelectQuery1.Columns.Add(Column10)
        SelectQuery1.Columns.Add(Column11)
        SelectQuery1.Columns.Add(Column12)
        SelectQuery1.Columns.Add(Column13)
        SelectQuery1.Columns.Add(Column14)
        SelectQuery1.Columns.Add(Column15)
        SelectQuery1.Columns.Add(Column16)
        SelectQuery1.Columns.Add(Column17)
        SelectQuery1.Columns.Add(Column18)
        SelectQuery1.Columns.Add(Column19)
        SelectQuery1.Columns.Add(Column20)
        SelectQuery1.Columns.Add(Column21)
        SelectQuery1.Columns.Add(Column22)
        SelectQuery1.Columns.Add(Column23)
        SelectQuery1.Columns.Add(Column24)
        SelectQuery1.Columns.Add(Column25)
        SelectQuery1.Columns.Add(Column26)
        SelectQuery1.Columns.Add(Column27)
        SelectQuery1.Columns.Add(Column28)
        SelectQuery1.Columns.Add(Column29)
        SelectQuery1.Columns.Add(Column30)
        SelectQuery1.Columns.Add(Column31)
        SelectQuery1.Columns.Add(Column32)
        SelectQuery1.Columns.Add(Column33)
        SelectQuery1.Columns.Add(Column34)
        SelectQuery1.Columns.Add(Column35)
        SelectQuery1.Columns.Add(Column36)
        SelectQuery1.Columns.Add(Column37)
        SelectQuery1.Columns.Add(Column38)
        SelectQuery1.Columns.Add(Column39)
        SelectQuery1.Columns.Add(Column40)
        SelectQuery1.Columns.Add(Column41)
        SelectQuery1.Columns.Add(Column42)
        SelectQuery1.Columns.Add(Column43)
        SelectQuery1.Columns.Add(Column44)
        SelectQuery1.Columns.Add(Column45)
        SelectQuery1.Columns.Add(Column46)
        SelectQuery1.Columns.Add(Column47)
        SelectQuery1.Columns.Add(Column48)
        SelectQuery1.Columns.Add(Column49)
        SelectQuery1.Columns.Add(Column50)
        SelectQuery1.Columns.Add(Column51)
        SelectQuery1.Columns.Add(Column52)
        SelectQuery1.Columns.Add(Column53)
        SelectQuery1.Columns.Add(Column54)
        SelectQuery1.Columns.Add(Column55)
        SelectQuery1.Columns.Add(Column56)
        SelectQuery1.Columns.Add(Column57)
        SelectQuery1.Columns.Add(Column58)
        SelectQuery1.Columns.Add(Column59)
        SelectQuery1.Columns.Add(Column60)
        SelectQuery1.Columns.Add(Column61)
        SelectQuery1.Columns.Add(Column62)
        SelectQuery1.Columns.Add(Column63)
        SelectQuery1.Columns.Add(Column64)
        SelectQuery1.Columns.Add(Column65)
        SelectQuery1.Columns.Add(Column66)
        SelectQuery1.Columns.Add(Column67)
        SelectQuery1.Columns.Add(Column68)
        SelectQuery1.Columns.Add(Column69)
        SelectQuery1.Columns.Add(Column70)
        SelectQuery1.Columns.Add(Column71)
        SelectQuery1.Columns.Add(Column72)
        SelectQuery1.Columns.Add(Column73)
        SelectQuery1.Columns.Add(Column74)
        SelectQuery1.Columns.Add(Column75)
        SelectQuery1.Columns.Add(Column76)
        SelectQuery1.Columns.Add(Column77)
        SelectQuery1.Columns.Add(Column78)
        SelectQuery1.Columns.Add(Column79)
        SelectQuery1.Columns.Add(Column80)
        SelectQuery1.Columns.Add(Column81)
        SelectQuery1.Columns.Add(Column82)
        SelectQuery1.Columns.Add(Column83)
        SelectQuery1.Columns.Add(Column84)
        SelectQuery1.Columns.Add(Column85)
        SelectQuery1.Columns.Add(Column86)
        SelectQuery1.Columns.Add(Column87)
        SelectQuery1.Columns.Add(Column88)
        SelectQuery1.Columns.Add(Column89)
        SelectQuery1.Columns.Add(Column90)
        SelectQuery1.Columns.Add(Column91)
        SelectQuery1.Columns.Add(Column92)
        SelectQuery1.Columns.Add(Column93)
        SelectQuery1.Columns.Add(Column94)
        SelectQuery1.Columns.Add(Column95)
        SelectQuery1.Columns.Add(Column96)
        SelectQuery1.Columns.Add(Column97)
        SelectQuery1.Columns.Add(Column98)
        SelectQuery1.Columns.Add(Column99)
        SelectQuery1.Columns.Add(Column100)
        SelectQuery1.Columns.Add(Column101)
        SelectQuery1.Columns.Add(Column102)
        SelectQuery1.Columns.Add(Column103)
        SelectQuery1.Columns.Add(Column104)
        SelectQuery1.Columns.Add(Column105)
        SelectQuery1.Columns.Add(Column106)
        SelectQuery1.Columns.Add(Column107)
        SelectQuery1.Columns.Add(Column108)
        SelectQuery1.Columns.Add(Column109)
        SelectQuery1.Columns.Add(Column110)
        SelectQuery1.Columns.Add(Column111)
        SelectQuery1.Columns.Add(Column112)
        SelectQuery1.Columns.Add(Column113)
        SelectQuery1.Columns.Add(Column114)
        SelectQuery1.Columns.Add(Column115)
        SelectQuery1.Columns.Add(Column116)
        SelectQuery1.Columns.Add(Column117)
        SelectQuery1.Columns.Add(Column118)
        SelectQuery1.Columns.Add(Column119)
        SelectQuery1.Columns.Add(Column120)
        SelectQuery1.Columns.Add(Column121)
        SelectQuery1.Columns.Add(Column122)
        SelectQuery1.Columns.Add(Column123)
        SelectQuery1.Columns.Add(Column124)
        SelectQuery1.Columns.Add(Column125)
        SelectQuery1.Columns.Add(Column126)
        SelectQuery1.Columns.Add(Column127)
        SelectQuery1.Columns.Add(Column128)
        SelectQuery1.Columns.Add(Column129)
        SelectQuery1.Columns.Add(Column130)
        SelectQuery1.Columns.Add(Column131)
        SelectQuery1.Columns.Add(Column132)
        SelectQuery1.Columns.Add(Column133)
        SelectQuery1.Columns.Add(Column134)
        SelectQuery1.Columns.Add(Column135)
        SelectQuery1.Columns.Add(Column136)
        SelectQuery1.Columns.Add(Column137)
        SelectQuery1.Columns.Add(Column138)
        SelectQuery1.Columns.Add(Column139)
        SelectQuery1.Columns.Add(Column140)
        SelectQuery1.Columns.Add(Column141)
        SelectQuery1.Columns.Add(Column142)
        SelectQuery1.Columns.Add(Column143)
        SelectQuery1.Columns.Add(Column144)
        SelectQuery1.Columns.Add(Column145)
        SelectQuery1.Columns.Add(Column146)
        SelectQuery1.Columns.Add(Column147)
        SelectQuery1.Columns.Add(Column148)
        SelectQuery1.Columns.Add(Column149)
        SelectQuery1.Columns.Add(Column150)
        SelectQuery1.Columns.Add(Column151)
        SelectQuery1.Columns.Add(Column152)
        SelectQuery1.Columns.Add(Column153)
        SelectQuery1.Columns.Add(Column154)
        SelectQuery1.Columns.Add(Column155)
        SelectQuery1.Columns.Add(Column156)
        SelectQuery1.Columns.Add(Column157)
        SelectQuery1.Columns.Add(Column158)
        SelectQuery1.Columns.Add(Column159)
        SelectQuery1.Columns.Add(Column160)
        SelectQuery1.Columns.Add(Column161)
        SelectQuery1.Columns.Add(Column162)
        SelectQuery1.Columns.Add(Column163)
        SelectQuery1.Columns.Add(Column164)
        SelectQuery1.Columns.Add(Column165)
        SelectQuery1.Columns.Add(Column166)
        SelectQuery1.Columns.Add(Column167)
        SelectQuery1.Columns.Add(Column168)
        SelectQuery1.Columns.Add(Column169)
        SelectQuery1.Columns.Add(Column170)
        SelectQuery1.Columns.Add(Column171)
        SelectQuery1.Columns.Add(Column172)
        SelectQuery1.Columns.Add(Column173)
        SelectQuery1.Columns.Add(Column174)
        SelectQuery1.Columns.Add(Column175)
        SelectQuery1.Columns.Add(Column176)
        SelectQuery1.Columns.Add(Column177)
        SelectQuery1.Columns.Add(Column178)
        SelectQuery1.Columns.Add(Column179)
        SelectQuery1.Columns.Add(Column180)
        SelectQuery1.Columns.Add(Column181)
        SelectQuery1.Columns.Add(Column182)
        SelectQuery1.Columns.Add(Column183)
        SelectQuery1.Columns.Add(Column184)
        SelectQuery1.Columns.Add(Column185)
        SelectQuery1.Columns.Add(Column186)
        SelectQuery1.Columns.Add(Column187)
        SelectQuery1.Columns.Add(Column188)
        SelectQuery1.Columns.Add(Column189)
        SelectQuery1.Columns.Add(Column190)
        SelectQuery1.Columns.Add(Column191)
        SelectQuery1.Columns.Add(Column192)
        SelectQuery1.Columns.Add(Column193)
        SelectQuery1.Columns.Add(Column194)
        SelectQuery1.Columns.Add(Column195)
        SelectQuery1.Columns.Add(Column196)
        SelectQuery1.Columns.Add(Column197)
        SelectQuery1.Columns.Add(Column198)
        SelectQuery1.Columns.Add(Column199)
        SelectQuery1.Columns.Add(Column200)
        SelectQuery1.Columns.Add(Column201)
        SelectQuery1.Columns.Add(Column202)
        SelectQuery1.Columns.Add(Column203)
        SelectQuery1.Columns.Add(Column204)
        SelectQuery1.Columns.Add(Column205)
        SelectQuery1.Columns.Add(Column206)
        SelectQuery1.Columns.Add(Column207)
        SelectQuery1.Columns.Add(Column208)
        SelectQuery1.Columns.Add(Column209)
        SelectQuery1.Columns.Add(Column210)
        SelectQuery1.Columns.Add(Column211)
        SelectQuery1.Columns.Add(Column212)
        SelectQuery1.Columns.Add(Column213)
        SelectQuery1.Columns.Add(Column214)
        SelectQuery1.Columns.Add(Column215)
        SelectQuery1.Columns.Add(Column216)
        SelectQuery1.Columns.Add(Column217)
        SelectQuery1.Columns.Add(Column218)
        SelectQuery1.Columns.Add(Column219)
        SelectQuery1.Columns.Add(Column220)
        SelectQuery1.Columns.Add(Column221)
        SelectQuery1.Columns.Add(Column222)
        SelectQuery1.Columns.Add(Column223)
        SelectQuery1.Columns.Add(Column224)
        SelectQuery1.Columns.Add(Column225)
        SelectQuery1.Columns.Add(Column226)
        SelectQuery1.Columns.Add(Column227)
        SelectQuery1.Columns.Add(Column228)
        SelectQuery1.Columns.Add(Column229)
        SelectQuery1.Columns.Add(Column230)
        SelectQuery1.Columns.Add(Column231)
        SelectQuery1.Columns.Add(Column232)
        SelectQuery1.Columns.Add(Column233)
        SelectQuery1.Columns.Add(Column234)
        SelectQuery1.Columns.Add(Column235)
        SelectQuery1.Columns.Add(Column236)
        SelectQuery1.Columns.Add(Column237)
        SelectQuery1.Columns.Add(Column238)
        SelectQuery1.Columns.Add(Column239)
        SelectQuery1.Columns.Add(Column240)
        SelectQuery1.Columns.Add(Column241)
        SelectQuery1.Columns.Add(Column242)
        SelectQuery1.Columns.Add(Column243)
        SelectQuery1.Columns.Add(Column244)
        SelectQuery1.Columns.Add(Column245)
        SelectQuery1.Columns.Add(Column246)
        SelectQuery1.Columns.Add(Column247)
        SelectQuery1.Columns.Add(Column248)
        SelectQuery1.Name = ""
        SelectQuery1.Tables.Add(Table1)
        Me.SqlSource.Queries.AddRange(New DevExpress.DataAccess.Sql.SqlQuery() {SelectQuery1})
        Me.SqlSource.ResultSchemaSerializable = resources.GetString("")
        '
        'ReportHeader
        '
        Me.ReportHeader.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.TitleLabel})
        Me.ReportHeader.HeightF = 37.08334!
        Me.ReportHeader.Name = ""
        '
        'TitleLabel
        '
        Me.TitleLabel.LocationFloat = New DevExpress.Utils.PointFloat(6.0!, 6.0!)
        Me.TitleLabel.Name = ""
        Me.TitleLabel.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.TitleLabel.SizeF = New System.Drawing.SizeF(638.0!, 26.0!)
        Me.TitleLabel.StyleName = ""
        Me.TitleLabel.Text = ""
        '
        'HeaderRow
        '
        Me.HeaderRow.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {Me.FirstHeaderCell, Me.SecondHeaderCell, Me.ThirdHeaderCell})
        Me.HeaderRow.Name = ""
        Me.HeaderRow.Weight = 1.0R
        '
        'FirstHeaderCell
        '
        Me.FirstHeaderCell.Name = ""
        Me.FirstHeaderCell.Text = ""
        Me.FirstHeaderCell.Weight = 1.0R
        '
        'SecondHeaderCell
        '
        Me.SecondHeaderCell.Name = ""
        Me.SecondHeaderCell.Text = ""
        Me.SecondHeaderCell.Weight = 1.0R
        '
        'ThirdHeaderCell
        '
        Me.ThirdHeaderCell.Name = ""
        Me.ThirdHeaderCell.Text = ""
        Me.ThirdHeaderCell.Weight = 1.0R
        '
        'TitleStyle
        '
        Me.TitleStyle.BackColor = System.Drawing.Color.Transparent
        Me.TitleStyle.BorderColor = System.Drawing.Color.Black
        Me.TitleStyle.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.TitleStyle.BorderWidth = 1.0!
        Me.TitleStyle.Font = New System.Drawing.Font("", 14.0!)
        Me.TitleStyle.ForeColor = System.Drawing.Color.FromArgb(75, 75, 75)
        Me.TitleStyle.Name = ""
        '
        'OddRowStyle
        '
        Me.OddRowStyle.BackColor = System.Drawing.Color.FromArgb(231, 231, 231)
        Me.OddRowStyle.BorderColor = System.Drawing.Color.Transparent
        Me.OddRowStyle.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.OddRowStyle.BorderWidth = 1.0!
        Me.OddRowStyle.Font = New System.Drawing.Font("", 8.0!)
        Me.OddRowStyle.ForeColor = System.Drawing.Color.Black
        Me.OddRowStyle.Name = ""
        Me.OddRowStyle.Padding = New DevExpress.XtraPrinting.PaddingInfo(6, 6, 0, 0, 100.0!)
        Me.OddRowStyle.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'PageInfoStyle
        '
        Me.PageInfoStyle.Font = New System.Drawing.Font("", 8.0!, System.Drawing.FontStyle.Bold)
        Me.PageInfoStyle.ForeColor = System.Drawing.Color.FromArgb(75, 75, 75)
        Me.PageInfoStyle.Name = ""
        Me.PageInfoStyle.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        '
        'DetailReport
        '
        Me.DetailReport.Bands.AddRange(New DevExpress.XtraReports.UI.Band() {Me.GroupedDetail, Me.GroupHeader, Me.GroupFooter})
        Me.DetailReport.DataMember = ""
        Me.DetailReport.DataSource = Me.SqlSource
        Me.DetailReport.Level = 0
        Me.DetailReport.Name = ""
        Me.DetailReport.PageBreak = DevExpress.XtraReports.UI.PageBreak.AfterBandExceptLastEntry
        '
        'GroupedDetail
        '
        Me.GroupedDetail.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.LineTotalLabel, Me.UnitPriceLabel, Me.QuantityLabel, Me.ProductNameLabel, Me.ColorLabel, Me.SizeLabel, Me.DetailTable})
        Me.GroupedDetail.HeightF = 25.0!
        Me.GroupedDetail.Name = ""
        '
        'LineTotalLabel
        '
        Me.LineTotalLabel.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("", Nothing, "", "")})
        Me.LineTotalLabel.LocationFloat = New DevExpress.Utils.PointFloat(554.1667!, 0.0!)
        Me.LineTotalLabel.Name = ""
        Me.LineTotalLabel.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.LineTotalLabel.SizeF = New System.Drawing.SizeF(89.83331!, 23.0!)
        '
        'UnitPriceLabel
        '
        Me.UnitPriceLabel.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("", Nothing, "", "")})
        Me.UnitPriceLabel.LocationFloat = New DevExpress.Utils.PointFloat(481.25!, 0.0!)
        Me.UnitPriceLabel.Name = ""
        Me.UnitPriceLabel.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.UnitPriceLabel.SizeF = New System.Drawing.SizeF(72.91669!, 23.0!)
        '
        'QuantityLabel
        '
        Me.QuantityLabel.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("", Nothing, "", "")})
        Me.QuantityLabel.LocationFloat = New DevExpress.Utils.PointFloat(425.0!, 0.0!)
        Me.QuantityLabel.Name = ""
        Me.QuantityLabel.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.QuantityLabel.SizeF = New System.Drawing.SizeF(56.25003!, 23.0!)
        '
        'ProductNameLabel
        '
        Me.ProductNameLabel.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("", Nothing, "")})
        Me.ProductNameLabel.LocationFloat = New DevExpress.Utils.PointFloat(325.0001!, 0.0!)
        Me.ProductNameLabel.Name = ""
        Me.ProductNameLabel.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.ProductNameLabel.SizeF = New System.Drawing.SizeF(100.0!, 23.0!)
        Me.ProductNameLabel.Text = ""
        '
        'ColorLabel
        '
        Me.ColorLabel.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("", Nothing, "")})
        Me.ColorLabel.LocationFloat = New DevExpress.Utils.PointFloat(251.0417!, 0.0!)
        Me.ColorLabel.Name = ""
        Me.ColorLabel.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.ColorLabel.SizeF = New System.Drawing.SizeF(73.95834!, 23.0!)
        Me.ColorLabel.Text = ""
        '
        'SizeLabel
        '
        Me.SizeLabel.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("", Nothing, "")})
        Me.SizeLabel.LocationFloat = New DevExpress.Utils.PointFloat(151.0417!, 0.0!)
        Me.SizeLabel.Name = ""
        Me.SizeLabel.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.SizeLabel.SizeF = New System.Drawing.SizeF(100.0!, 23.0!)
        Me.SizeLabel.Text = ""
        '
        'DetailTable
        '
        Me.DetailTable.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 0.0!)
        Me.DetailTable.Name = ""
        Me.DetailTable.Rows.AddRange(New DevExpress.XtraReports.UI.XRTableRow() {Me.DetailRow})
        Me.DetailTable.SizeF = New System.Drawing.SizeF(151.0417!, 25.0!)
        '
        'DetailRow
        '
        Me.DetailRow.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {Me.QuantityCell, Me.AmountCell})
        Me.DetailRow.Name = ""
        Me.DetailRow.Weight = 11.5R
        '
        'QuantityCell
        '
        Me.QuantityCell.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("", Nothing, "")})
        Me.QuantityCell.Name = ""
        Me.QuantityCell.Text = ""
        Me.QuantityCell.Weight = 0.04683761205428684R
        '
        'AmountCell
        '
        Me.AmountCell.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("", Nothing, "", "")})
        Me.AmountCell.Name = ""
        Me.AmountCell.Weight = 0.056438786433293295R
        '
        'GroupHeader
        '
        Me.GroupHeader.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.HeaderAmountLabel, Me.HeaderPriceLabel, Me.HeaderQtyLabel, Me.HeaderNameLabel, Me.HeaderColorLabel, Me.HeaderSizeLabel, Me.HeaderCodeLabel, Me.HeaderLabel})
        Me.GroupHeader.HeightF = 25.0!
        Me.GroupHeader.Name = ""
        '
        'HeaderAmountLabel
        '
        Me.HeaderAmountLabel.Font = New System.Drawing.Font("", 9.75!, System.Drawing.FontStyle.Bold)
        Me.HeaderAmountLabel.LocationFloat = New DevExpress.Utils.PointFloat(554.1667!, 0.0!)
        Me.HeaderAmountLabel.Name = ""
        Me.HeaderAmountLabel.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.HeaderAmountLabel.SizeF = New System.Drawing.SizeF(89.83331!, 23.0!)
        Me.HeaderAmountLabel.StylePriority.UseFont = False
        Me.HeaderAmountLabel.Text = ""
        '
        'HeaderPriceLabel
        '
        Me.HeaderPriceLabel.Font = New System.Drawing.Font("", 9.75!, System.Drawing.FontStyle.Bold)
        Me.HeaderPriceLabel.LocationFloat = New DevExpress.Utils.PointFloat(481.25!, 0.0!)
        Me.HeaderPriceLabel.Name = ""
        Me.HeaderPriceLabel.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.HeaderPriceLabel.SizeF = New System.Drawing.SizeF(72.91669!, 23.0!)
        Me.HeaderPriceLabel.StylePriority.UseFont = False
        Me.HeaderPriceLabel.Text = ""
        '
        'HeaderQtyLabel
        '
        Me.HeaderQtyLabel.Font = New System.Drawing.Font("", 9.75!, System.Drawing.FontStyle.Bold)
        Me.HeaderQtyLabel.LocationFloat = New DevExpress.Utils.PointFloat(325.0001!, 0.0!)
        Me.HeaderQtyLabel.Name = ""
        Me.HeaderQtyLabel.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.HeaderQtyLabel.SizeF = New System.Drawing.SizeF(99.99994!, 23.0!)
        Me.HeaderQtyLabel.StylePriority.UseFont = False
        Me.HeaderQtyLabel.Text = ""
        '
        'HeaderNameLabel
        '
        Me.HeaderNameLabel.Font = New System.Drawing.Font("", 9.75!, System.Drawing.FontStyle.Bold)
        Me.HeaderNameLabel.LocationFloat = New DevExpress.Utils.PointFloat(425.0!, 0.0!)
        Me.HeaderNameLabel.Name = ""
        Me.HeaderNameLabel.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.HeaderNameLabel.SizeF = New System.Drawing.SizeF(56.25!, 23.0!)
        Me.HeaderNameLabel.StylePriority.UseFont = False
        Me.HeaderNameLabel.Text = ""
        '
        'HeaderColorLabel
        '
        Me.HeaderColorLabel.Font = New System.Drawing.Font("", 9.75!, System.Drawing.FontStyle.Bold)
        Me.HeaderColorLabel.LocationFloat = New DevExpress.Utils.PointFloat(251.0417!, 0.0!)
        Me.HeaderColorLabel.Name = ""
        Me.HeaderColorLabel.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.HeaderColorLabel.SizeF = New System.Drawing.SizeF(73.95833!, 23.0!)
        Me.HeaderColorLabel.StylePriority.UseFont = False
        Me.HeaderColorLabel.Text = ""
        '
        'HeaderSizeLabel
        '
        Me.HeaderSizeLabel.Font = New System.Drawing.Font("", 9.75!, System.Drawing.FontStyle.Bold)
        Me.HeaderSizeLabel.LocationFloat = New DevExpress.Utils.PointFloat(151.0417!, 0.0!)
        Me.HeaderSizeLabel.Name = ""
        Me.HeaderSizeLabel.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.HeaderSizeLabel.SizeF = New System.Drawing.SizeF(100.0!, 23.0!)
        Me.HeaderSizeLabel.StylePriority.UseFont = False
        Me.HeaderSizeLabel.Text = ""
        '
        'HeaderCodeLabel
        '
        Me.HeaderCodeLabel.Font = New System.Drawing.Font("", 9.75!, System.Drawing.FontStyle.Bold)
        Me.HeaderCodeLabel.LocationFloat = New DevExpress.Utils.PointFloat(68.50001!, 0.0!)
        Me.HeaderCodeLabel.Name = ""
        Me.HeaderCodeLabel.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.HeaderCodeLabel.SizeF = New System.Drawing.SizeF(82.54173!, 23.0!)
        Me.HeaderCodeLabel.StylePriority.UseFont = False
        Me.HeaderCodeLabel.Text = ""
        '
        'HeaderLabel
        '
        Me.HeaderLabel.Font = New System.Drawing.Font("", 9.75!, System.Drawing.FontStyle.Bold)
        Me.HeaderLabel.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 0.0!)
        Me.HeaderLabel.Name = ""
        Me.HeaderLabel.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.HeaderLabel.SizeF = New System.Drawing.SizeF(68.50001!, 23.0!)
        Me.HeaderLabel.StylePriority.UseFont = False
        Me.HeaderLabel.Text = ""
        '
        'GroupFooter
        '
        Me.GroupFooter.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.RuleLine, Me.GrandTotalLabel, Me.FooterQtyLabel, Me.FooterPriceLabel, Me.FooterAmountLabel})
        Me.GroupFooter.HeightF = 62.5!
        Me.GroupFooter.Name = ""
        '
        'RuleLine
        '
        Me.RuleLine.LocationFloat = New DevExpress.Utils.PointFloat(10.00001!, 0.0!)
        Me.RuleLine.Name = ""
        Me.RuleLine.SizeF = New System.Drawing.SizeF(634.0!, 12.0!)
        '
        'GrandTotalLabel
        '
        Me.GrandTotalLabel.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("", Nothing, "", "")})
        Me.GrandTotalLabel.LocationFloat = New DevExpress.Utils.PointFloat(526.2916!, 35.00002!)
        Me.GrandTotalLabel.Name = ""
        Me.GrandTotalLabel.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.GrandTotalLabel.SizeF = New System.Drawing.SizeF(117.7084!, 23.0!)
        '
        'FooterQtyLabel
        '
        Me.FooterQtyLabel.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("", Nothing, "", "")})
        Me.FooterQtyLabel.LocationFloat = New DevExpress.Utils.PointFloat(554.1667!, 12.0!)
        Me.FooterQtyLabel.Name = ""
        Me.FooterQtyLabel.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.FooterQtyLabel.SizeF = New System.Drawing.SizeF(85.83331!, 23.0!)
        '
        'FooterPriceLabel
        '
        Me.FooterPriceLabel.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("", Nothing, "", "")})
        Me.FooterPriceLabel.LocationFloat = New DevExpress.Utils.PointFloat(425.0!, 12.0!)
        Me.FooterPriceLabel.Name = ""
        Me.FooterPriceLabel.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.FooterPriceLabel.SizeF = New System.Drawing.SizeF(56.25!, 23.0!)
        '
        'FooterAmountLabel
        '
        Me.FooterAmountLabel.LocationFloat = New DevExpress.Utils.PointFloat(325.0001!, 12.0!)
        Me.FooterAmountLabel.Name = ""
        Me.FooterAmountLabel.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.FooterAmountLabel.SizeF = New System.Drawing.SizeF(99.99994!, 23.0!)
        Me.FooterAmountLabel.Text = ""
        '
        'TotalQty
        '
        Me.TotalQty.DataMember = ""
        Me.TotalQty.Expression = ""
        Me.TotalQty.Name = ""
        '
        'TotalAmount
        '
        Me.TotalAmount.DataMember = ""
        Me.TotalAmount.Expression = ""
        Me.TotalAmount.Name = ""
        '
        'SalesReport3
        '
        Me.Bands.AddRange(New DevExpress.XtraReports.UI.Band() {Me.DetailArea, Me.TopMargin, Me.BottomMargin, Me.ReportHeader, Me.DetailReport})
        Me.CalculatedFields.AddRange(New DevExpress.XtraReports.UI.CalculatedField() {Me.TotalQty, Me.TotalAmount})
        Me.ComponentStorage.AddRange(New System.ComponentModel.IComponent() {Me.SqlSource})
        Me.DataSource = Me.SqlSource
        Me.Margins = New System.Drawing.Printing.Margins(100, 100, 55, 100)
        Me.ScriptLanguage = DevExpress.XtraReports.ScriptLanguage.VisualBasic
        Me.StyleSheet.AddRange(New DevExpress.XtraReports.UI.XRControlStyle() {Me.TitleStyle, Me.OddRowStyle, Me.PageInfoStyle})
        Me.Version = ""
        CType(Me.MainTable, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DetailTable, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

    Friend WithEvents DetailArea As DevExpress.XtraReports.UI.DetailBand
    Friend WithEvents TopMargin As DevExpress.XtraReports.UI.TopMarginBand
    Friend WithEvents BottomMargin As DevExpress.XtraReports.UI.BottomMarginBand
    Friend WithEvents MainTable As DevExpress.XtraReports.UI.XRTable
    Friend WithEvents PageNumberInfo As DevExpress.XtraReports.UI.XRPageInfo
    Friend WithEvents DateInfo As DevExpress.XtraReports.UI.XRPageInfo
    Friend WithEvents SqlSource As DevExpress.DataAccess.Sql.SqlDataSource
    Friend WithEvents ReportHeader As DevExpress.XtraReports.UI.ReportHeaderBand
    Friend WithEvents TitleLabel As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents HeaderRow As DevExpress.XtraReports.UI.XRTableRow
    Friend WithEvents FirstHeaderCell As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents SecondHeaderCell As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents ThirdHeaderCell As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents TitleStyle As DevExpress.XtraReports.UI.XRControlStyle
    Friend WithEvents OddRowStyle As DevExpress.XtraReports.UI.XRControlStyle
    Friend WithEvents PageInfoStyle As DevExpress.XtraReports.UI.XRControlStyle
    Friend WithEvents CustomerLabel As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents SubtitleLabel As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents CaptionLabel As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents DateLabel As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents CodeLabel As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents NameLabel As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents AddressLabel As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents DetailReport As DevExpress.XtraReports.UI.DetailReportBand
    Friend WithEvents GroupedDetail As DevExpress.XtraReports.UI.DetailBand
    Friend WithEvents LineTotalLabel As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents UnitPriceLabel As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents QuantityLabel As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents ProductNameLabel As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents ColorLabel As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents SizeLabel As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents DetailTable As DevExpress.XtraReports.UI.XRTable
    Friend WithEvents DetailRow As DevExpress.XtraReports.UI.XRTableRow
    Friend WithEvents QuantityCell As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents AmountCell As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents GroupHeader As DevExpress.XtraReports.UI.GroupHeaderBand
    Friend WithEvents HeaderAmountLabel As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents HeaderPriceLabel As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents HeaderQtyLabel As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents HeaderNameLabel As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents HeaderColorLabel As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents HeaderSizeLabel As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents HeaderCodeLabel As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents HeaderLabel As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents GroupFooter As DevExpress.XtraReports.UI.GroupFooterBand
    Friend WithEvents FooterQtyLabel As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents FooterPriceLabel As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents FooterAmountLabel As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents TotalQty As DevExpress.XtraReports.UI.CalculatedField
    Friend WithEvents TotalAmount As DevExpress.XtraReports.UI.CalculatedField
    Friend WithEvents GrandTotalLabel As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents RuleLine As DevExpress.XtraReports.UI.XRLine
End Class

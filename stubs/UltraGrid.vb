' A small replacement for the unavailable vendor grid, written for this project from its
' callers: not the vendor's code. The grid is a DataGridView; the layout's appearance
' settings are kept as plain properties.
'
' The layout file that LoadFromXml reads, one element per column, all but Key optional:
' <Layout>
'   <Column Key="Secret" Hidden="true" />
'   <Column Key="Total" Caption="Total" Formula="[Qty] * [Price]" />
' </Layout>
' A Formula column whose Key is no data column is added and computed by the CalcManager.

Imports Infragistics.Win
Imports Infragistics.Win.UltraWinCalcManager

Namespace Infragistics.Win.UltraWinGrid

    Public Class UltraGrid
        Inherits DataGridView

        Public Property CalcManager As UltraCalcManager
        Public Property TextRenderingMode As TextRenderingMode
        Public ReadOnly Property DisplayLayout As UltraGridLayout

        Public Sub New()
            DisplayLayout = New UltraGridLayout(Me)
        End Sub
    End Class

    Public Class UltraGridLayout
        Private ReadOnly grid As UltraGrid

        Public Property Appearance As Appearance
        Public Property BorderStyle As UIElementBorderStyle
        Public Property CaptionVisible As DefaultableBoolean
        Public ReadOnly Property GroupByBox As New LayoutGroupByBox
        Public Property MaxColScrollRegions As Integer
        Public Property MaxRowScrollRegions As Integer
        Public ReadOnly Property Override As New LayoutOverride
        Public Property ScrollBounds As ScrollBounds
        Public Property ScrollStyle As ScrollStyle
        Public Property ViewStyleBand As ViewStyleBand

        Friend Sub New(ByVal grid As UltraGrid)
            Me.grid = grid
        End Sub

        Public Sub LoadFromXml(ByVal fileName As String, ByVal categories As PropertyCategories)
            Dim table As DataTable = CType(grid.DataSource, DataTable)
            Dim columns = XDocument.Load(fileName).Root.<Column>
            For Each column As XElement In columns.Where(Function(c) c.@Formula IsNot Nothing AndAlso Not table.Columns.Contains(c.@Key))
                grid.CalcManager.AddFormulaColumn(table, column.@Key, column.@Formula)
            Next
            ' Binds again, so that the grid shows the added columns too.
            grid.DataSource = Nothing
            grid.DataSource = table
            For Each column As XElement In columns
                If column.@Caption IsNot Nothing Then grid.Columns(column.@Key).HeaderText = column.@Caption
                grid.Columns(column.@Key).Visible = column.@Hidden <> "true"
            Next
        End Sub
    End Class

    Public Class LayoutGroupByBox
        Public Property Appearance As Appearance
        Public Property BandLabelAppearance As Appearance
        Public Property BorderStyle As UIElementBorderStyle
        Public Property PromptAppearance As Appearance
    End Class

    Public Class LayoutOverride
        Public Property ActiveCellAppearance As Appearance
        Public Property ActiveRowAppearance As Appearance
        Public Property BorderStyleCell As UIElementBorderStyle
        Public Property BorderStyleRow As UIElementBorderStyle
        Public Property CardAreaAppearance As Appearance
        Public Property CellAppearance As Appearance
        Public Property CellClickAction As CellClickAction
        Public Property CellPadding As Integer
        Public Property GroupByRowAppearance As Appearance
        Public Property HeaderAppearance As Appearance
        Public Property HeaderClickAction As HeaderClickAction
        Public Property HeaderStyle As HeaderStyle
        Public Property RowAppearance As Appearance
        Public Property RowSelectors As DefaultableBoolean
        Public Property TemplateAddRowAppearance As Appearance
    End Class

    Public Enum CellClickAction
        EditAndSelectText
    End Enum

    Public Enum HeaderClickAction
        SortMulti
    End Enum

    Public Enum ScrollBounds
        ScrollToFill
    End Enum

    Public Enum ScrollStyle
        Immediate
    End Enum

    Public Enum ViewStyleBand
        OutlookGroupBy
    End Enum

    Public Enum PropertyCategories
        All
    End Enum

End Namespace

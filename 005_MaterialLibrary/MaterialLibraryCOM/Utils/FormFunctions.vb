Imports SharedStructures.API.Translate

Namespace Utils
    ''' <summary>Fills the forms' trees and grids.</summary>
    Public Class FormFunctions

        ''' <summary>
        ''' Refills the tree: a root (Tag 0), the material classes (Tag = class id, names through the
        ''' translator) and under each its active materials (Tag = material id). The root is left
        ''' selected, as at the start.
        ''' </summary>
        Public Shared Sub fillMaterialStockTree(tree As TreeView, translator As IDefaultTranslator)
            Dim classes As DataSet = DBUtils.Fill("classes", "SELECT MaterialClassID, ClassName FROM MaterialClass ORDER BY ClassName")
            translator.TranslateDataSet(classes)
            Dim materials As DataTable = DBUtils.Fill("materials", "SELECT MaterialID, MaterialClassID, CommonName FROM Material WHERE Active = 1 ORDER BY CommonName").Tables(0)

            tree.BeginUpdate()
            tree.Nodes.Clear()
            Dim root As TreeNode = tree.Nodes.Add("Materials")
            root.Tag = 0L
            For Each classRow As DataRow In classes.Tables(0).Rows
                Dim classNode As TreeNode = root.Nodes.Add(classRow("ClassName").ToString())
                classNode.Tag = classRow("MaterialClassID")
                For Each materialRow As DataRow In materials.Select("MaterialClassID = " & classRow("MaterialClassID"))
                    classNode.Nodes.Add(materialRow("CommonName").ToString()).Tag = materialRow("MaterialID")
                Next
            Next
            root.Expand()
            tree.EndUpdate()
            tree.SelectedNode = root
        End Sub

        ''' <summary>Adds a text column bound to the property; width 0 keeps the default width.</summary>
        Public Shared Sub addDGTextColumn(grid As DataGridView, propertyName As String, headerText As String, width As Integer,
                                          isReadOnly As Boolean, isVisible As Boolean, fillRemaining As Boolean)
            Dim column As New DataGridViewTextBoxColumn()
            column.DataPropertyName = propertyName
            column.Name = propertyName
            column.HeaderText = headerText
            If width > 0 Then column.Width = width
            column.ReadOnly = isReadOnly
            column.Visible = isVisible
            If fillRemaining Then column.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            grid.Columns.Add(column)
        End Sub

    End Class
End Namespace

''' <summary>
''' A form that lists variable instructions in the geVariables grid, one row per instruction,
''' showing the variable name, its value and a readable label for the modifier.
''' </summary>
Public Class formSetVariables
    Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
    End Sub

    ''' <summary>
    ''' Each instruction adds a new row, and rows already in the grid are kept.
    ''' </summary>
    Private Sub fillVariableGrid(lvi As List(Of VariableInstruction))
        For Each vi As VariableInstruction In lvi
            Dim r As Janus.Windows.GridEX.GridEXRow = geVariables.AddItem()
            ' The three cell writes sit between BeginEdit and EndEdit, so the row is committed as
            ' one edit.
            r.BeginEdit()
            r.Cells.Item("Variable").Value = vi.variableName
            r.Cells.Item("Value").Value = vi.modifyByValue
            ' If the modifier matches none of the six cases, the Action cell is left blank.
            Dim action As String = ""
            Select Case vi.modifier
                Case varModifiers.vmSet
                    action = "Set"
                Case varModifiers.vmClear
                    action = "Clear"
                Case varModifiers.vmIncreaseBy
                    action = "Increase by"
                Case varModifiers.vmDecreaseBy
                    action = "Decrease by"
                Case varModifiers.vmMultiplyBy
                    action = "Multiply by"
                Case varModifiers.vmDivideBy
                    action = "Divide by"
            End Select
            r.Cells.Item("Action").Value = action
            r.EndEdit()
        Next
    End Sub

    Private Sub btnAddVariable_Click(sender As Object, e As EventArgs) Handles btnAddVariable.Click

    End Sub

    Private Sub btnDeleteVariable_Click(sender As Object, e As EventArgs) Handles btnDeleteVariable.Click

    End Sub
End Class


Public Class StartTests
    ''' <summary>
    ''' Every window of the program can be made: its designer code, resources and controls load.
    ''' </summary>
    <Fact>
    Public Sub EveryFormCanBeCreated()
        Dim forms = GetType(formMainMenu).Assembly.GetTypes().Where(Function(t) GetType(Form).IsAssignableFrom(t) AndAlso Not t.IsAbstract AndAlso t.GetConstructor(Type.EmptyTypes) IsNot Nothing).ToList()
        Assert.True(forms.Count >= 25, forms.Count.ToString)
        For Each t In forms
            Using f As Form = CType(Activator.CreateInstance(t), Form)
                Assert.NotNull(f)
            End Using
        Next
    End Sub
End Class

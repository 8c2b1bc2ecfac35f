' Uses xUnit to check that provider names and numbers stay paired both ways. It also checks that
' the interfaces keep the inheritance and indexer type that callers rely on.
Imports NORLAREL.Framework
Imports Xunit

Public Class ContractsTests

    <Fact>
    Public Sub ProvidersKeepTheirStoredNumbers()
        Dim names = {"Access", "SqlServer", "dBase"}
        For number = 0 To 2
            ' Number 1 must print "SqlServer" and parsing "SqlServer" must give 1, so reordering
            ' enum members fails.
            Assert.Equal(names(number), CType(number, Data.ProvidersEnum).ToString())
            Assert.Equal(number, CInt([Enum].Parse(GetType(Data.ProvidersEnum), names(number))))
        Next
    End Sub

    <Fact>
    Public Sub ContractsKeepWhatCallersRelyOn()
        Assert.True(GetType(IReferencable).IsAssignableFrom(GetType(IDbReferencable)))
        Assert.True(GetType(Items.IItem).IsAssignableFrom(GetType(Items.IItemRegistrable)))
        Assert.True(GetType(ICollection).IsAssignableFrom(GetType(IStatsCollection)))
        ' Reflection finds the indexer named Item; its type must remain IStat.
        Assert.Equal(GetType(IStat), GetType(IStatsCollection).GetProperty("Item").PropertyType)
    End Sub

End Class

Imports NORLAREL.Framework
Imports NORLAREL.Framework.Data
Imports Xunit

Public Class ContractsTests

    <Fact>
    Public Sub ProvidersKeepTheirStoredNumbers()
        Assert.Equal(ProvidersEnum.Access, CType([Enum].Parse(GetType(ProvidersEnum), "Access"), ProvidersEnum))
        Assert.Equal(ProvidersEnum.SqlServer, CType([Enum].Parse(GetType(ProvidersEnum), "SqlServer"), ProvidersEnum))
        Assert.Equal(ProvidersEnum.dBase, CType([Enum].Parse(GetType(ProvidersEnum), "dBase"), ProvidersEnum))
        Assert.Equal(New Integer() {0, 1, 2}, New Integer() {ProvidersEnum.Access, ProvidersEnum.SqlServer, ProvidersEnum.dBase})
    End Sub

    <Fact>
    Public Sub ContractsKeepWhatCallersRelyOn()
        Assert.True(GetType(IReferencable).IsAssignableFrom(GetType(IDbReferencable)))
        Assert.True(GetType(Items.IItem).IsAssignableFrom(GetType(Items.IItemRegistrable)))
        Assert.True(GetType(ICollection).IsAssignableFrom(GetType(IStatsCollection)))
        Assert.Equal(GetType(IStat), GetType(IStatsCollection).GetProperty("Item").PropertyType)
    End Sub

End Class

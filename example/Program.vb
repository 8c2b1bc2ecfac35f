' The example caller of the library.
Public Class Record
    Implements IDbReferencable, ICopiable(Of Record), Items.IItemRegistrable, IStat

    ''' <summary>
    ''' Id doubles as the x coordinate for statistics and also builds IKey and Info, so two records
    ''' with the same Id share one registry value name.
    ''' </summary>
    Public Property Id As Integer Implements IReferencable.Id, IStat.xValue
    Public Property Db As Data.dBClass Implements IDbReferencable.Db
    Public Property yValue As Integer Implements IStat.yValue
    Public Property yValue2 As Integer Implements IStat.yValue2
    Public ReadOnly Property Description As String Implements IStat.xDescription, IStat.yDescription

    Public ReadOnly Property Info As String Implements IReferencable.Info
        Get
            Return "Record " & Id & " = " & yValue
        End Get
    End Property

    ''' <summary>
    ''' Registry value name built from Id: Id 3 gives "Record3", so SaveToReg and LoadFromReg on
    ''' records with equal Id touch the same value.
    ''' </summary>
    Public ReadOnly Property IKey As String Implements Items.IItem.IKey
        Get
            Return "Record" & Id
        End Get
    End Property

    ''' <summary>
    ''' Copies Id, Db and yValue into an existing instance; Db ends up as the same reference, which
    ''' Main checks with Is.
    ''' </summary>
    Public Sub CopyTo(value As Record) Implements ICopiable(Of Record).CopyTo
        value.Id = Id : value.Db = Db : value.yValue = yValue
    End Sub

    Public Sub SaveToReg(regKey As RegistryKey) Implements Items.IItemRegistrable.SaveToReg
        regKey.SetValue(IKey, yValue)
    End Sub

    Public Sub LoadFromReg(regKey As RegistryKey) Implements Items.IItemRegistrable.LoadFromReg
        ' GetValue returns Object and the stored number is converted back to Integer here; a
        ' missing name yields Nothing, which becomes 0.
        yValue = regKey.GetValue(IKey)
    End Sub
End Class

Public Class RecordCollection
    Inherits ReadOnlyCollectionBase
    Implements IStatsCollection

    ''' <summary>
    ''' Minimums start at Integer.MaxValue and maximums at Integer.MinValue so the first Add
    ''' replaces both; an empty collection keeps these extremes.
    ''' </summary>
    Public ReadOnly Property xMin As Integer = Integer.MaxValue Implements IStatsCollection.xMin
    Public ReadOnly Property xMax As Integer = Integer.MinValue Implements IStatsCollection.xMax
    Public ReadOnly Property yMin As Integer = Integer.MaxValue Implements IStatsCollection.yMin
    Public ReadOnly Property yMax As Integer = Integer.MinValue Implements IStatsCollection.yMax

    Default Public ReadOnly Property Item(index As Integer) As IStat Implements IStatsCollection.Item
        Get
            Return InnerList(index)
        End Get
    End Property

    ''' <summary>
    ''' Keeps running bounds as records arrive: y values 5 then -3 give y -3..5; the base class
    ''' offers no removal, so bounds never need recomputing.
    ''' </summary>
    Public Sub Add(value As Record)
        InnerList.Add(value)
        _xMin = Math.Min(_xMin, value.Id) : _xMax = Math.Max(_xMax, value.Id)
        _yMin = Math.Min(_yMin, value.yValue) : _yMax = Math.Max(_yMax, value.yValue)
    End Sub
End Class

Module Program
    Sub Main(args As String())
        If args.Length = 0 Then
            Console.WriteLine("Usage: Example.exe y [y ...]")
            Return
        End If
        Dim db As New Data.dBClass
        Dim points As New RecordCollection
        ' CreateSubKey opens or creates the key; Using closes it after the loop.
        Using key = Registry.CurrentUser.CreateSubKey("Software\NORLARELExample")
            For Each arg In args
                ' Ids run 1, 2, 3 in argument order because Count grows after each Add; CInt
                ' throws on a non-numeric argument.
                Dim rec As New Record With {.Id = points.Count + 1, .Db = db, .yValue = CInt(arg)}
                points.Add(rec)
                rec.SaveToReg(key)
                Dim copy As New Record
                rec.CopyTo(copy)
                ' Zeroing yValue first proves the printed value comes from the registry, not from
                ' CopyTo.
                copy.yValue = 0
                copy.LoadFromReg(key)
                Console.WriteLine("{0}: {1}, shared Db: {2}", copy.IKey, copy.Info, copy.Db Is db)
            Next
        End Using
        Console.WriteLine("x {0}..{1}, y {2}..{3}", points.xMin, points.xMax, points.yMin, points.yMax)
        ' Index 0 is the first argument's record, so xValue is 1.
        Console.WriteLine("first: x {0}, y {1}", points(0).xValue, points(0).yValue)
        Dim provider = Data.ProvidersEnum.SqlServer
        Console.WriteLine("{0} = {1}", provider, CInt(provider))
    End Sub
End Module

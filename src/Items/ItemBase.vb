Namespace Items

    ''' <summary>
    ''' Interfaccia ItemBase
    ''' </summary>
    Public Interface IItem

        ''' <summary>
        ''' Ritorna la chiave (ID) dello Item, utile per recuperarlo da una collection.
        ''' </summary>
        ReadOnly Property IKey() As String

    End Interface

    ''' <summary>
    ''' Interfaccia che permette di definire un Item come
    ''' salvabile sul registro di sistema.
    ''' </summary>
    Public Interface IItemRegistrable
        Inherits IItem

        ''' <summary>
        ''' Salva l'item sul registro.
        ''' </summary>
        Sub SaveToReg(ByVal regKey As Microsoft.Win32.RegistryKey)

        ''' <summary>
        ''' Carica l'item dal registro.
        ''' </summary>
        Sub LoadFromReg(ByVal regKey As Microsoft.Win32.RegistryKey)

    End Interface

End Namespace

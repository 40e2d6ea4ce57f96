Partial Public Class ds750_184
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Partial Public Class _750_184Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase

        '----------------------------------------------- Sezione C
        Public ReadOnly Property S74_c1Fondi(ByVal bolNegative As Boolean) As Long
            Get
                ' The column is passed twice: once to the DataRow indexer, which yields the
                ' current cell value or DBNull.Value, and once by name. GetFieldlong therefore
                ' receives both the raw value and the column name. For a row in the Deleted state
                ' the indexer throws DeletedRowInaccessibleException, so GetFieldlong never runs.
                ' The caller's bolNegative flag is forwarded unchanged.
                Return Me.GetFieldlong(Me(Me.dt750_184.S74_c1FondiColumn), Me.dt750_184.S74_c1FondiColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S74_c2Fondi As Long
            Get
                ' The parameterless getter always passes False. It returns exactly what the
                ' bolNegative overload returns for False, so callers wanting the other form must
                ' call the overload.
                Return Me.GetFieldlong(Me(Me.dt750_184.S74_c2FondiColumn), Me.dt750_184.S74_c2FondiColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                ' SetField receives the current cell value, read through the indexer, along with
                ' the new value and the column name. As with reads, a deleted row throws at the
                ' indexer before SetField is called.
                Me.SetField(Me(Me.dt750_184.S74_c2FondiColumn), Value, Me.dt750_184.S74_c2FondiColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' VB allows a read/write property and a read-only property with the same name when one
        ''' takes a Boolean parameter. row.S74_c2Fondi binds to the read/write form and
        ''' row.S74_c2Fondi(True) binds to this one. Only the read/write form can be the target of
        ''' an assignment.
        ''' </summary>
        Public ReadOnly Property S74_c2Fondi(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S74_c2FondiColumn), Me.dt750_184.S74_c2FondiColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S74_c3Fondi As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S74_c3FondiColumn), Me.dt750_184.S74_c3FondiColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dt750_184.S74_c3FondiColumn), Value, Me.dt750_184.S74_c3FondiColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S74_c3Fondi(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S74_c3FondiColumn), Me.dt750_184.S74_c3FondiColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S74_c4Fondi As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S74_c4FondiColumn), Me.dt750_184.S74_c4FondiColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dt750_184.S74_c4FondiColumn), Value, Me.dt750_184.S74_c4FondiColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S74_c4Fondi(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S74_c4FondiColumn), Me.dt750_184.S74_c4FondiColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' From here on, each amount repeats the same three-part pattern: getter with False, setter
        ''' through SetField, and a read-only overload that forwards the flag. A new amount needs
        ''' all three to behave like the others.
        ''' </summary>
        Public Property S75_c1Debiti As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S75_c1DebitiColumn), Me.dt750_184.S75_c1DebitiColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dt750_184.S75_c1DebitiColumn), Value, Me.dt750_184.S75_c1DebitiColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S75_c1Debiti(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S75_c1DebitiColumn), Me.dt750_184.S75_c1DebitiColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S75_c2Debiti As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S75_c2DebitiColumn), Me.dt750_184.S75_c2DebitiColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dt750_184.S75_c2DebitiColumn), Value, Me.dt750_184.S75_c2DebitiColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S75_c2Debiti(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S75_c2DebitiColumn), Me.dt750_184.S75_c2DebitiColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S76_c1Finanz As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S76_c1FinanzColumn), Me.dt750_184.S76_c1FinanzColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dt750_184.S76_c1FinanzColumn), Value, Me.dt750_184.S76_c1FinanzColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S76_c1Finanz(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S76_c1FinanzColumn), Me.dt750_184.S76_c1FinanzColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S76_c2Finanz As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S76_c2FinanzColumn), Me.dt750_184.S76_c2FinanzColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dt750_184.S76_c2FinanzColumn), Value, Me.dt750_184.S76_c2FinanzColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S76_c2Finanz(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S76_c2FinanzColumn), Me.dt750_184.S76_c2FinanzColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S77_c1Anticipi As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S77_c1AnticipiColumn), Me.dt750_184.S77_c1AnticipiColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dt750_184.S77_c1AnticipiColumn), Value, Me.dt750_184.S77_c1AnticipiColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S77_c1Anticipi(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S77_c1AnticipiColumn), Me.dt750_184.S77_c1AnticipiColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S77_c2Anticipi As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S77_c2AnticipiColumn), Me.dt750_184.S77_c2AnticipiColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dt750_184.S77_c2AnticipiColumn), Value, Me.dt750_184.S77_c2AnticipiColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S77_c2Anticipi(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S77_c2AnticipiColumn), Me.dt750_184.S77_c2AnticipiColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S78_c1Passivita As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S78_c1PassivitaColumn), Me.dt750_184.S78_c1PassivitaColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dt750_184.S78_c1PassivitaColumn), Value, Me.dt750_184.S78_c1PassivitaColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S78_c1Passivita(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S78_c1PassivitaColumn), Me.dt750_184.S78_c1PassivitaColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S78_c2Passivita As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S78_c2PassivitaColumn), Me.dt750_184.S78_c2PassivitaColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dt750_184.S78_c2PassivitaColumn), Value, Me.dt750_184.S78_c2PassivitaColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S78_c2Passivita(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S78_c2PassivitaColumn), Me.dt750_184.S78_c2PassivitaColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S79Ricavi As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S79RicaviColumn), Me.dt750_184.S79RicaviColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dt750_184.S79RicaviColumn), Value, Me.dt750_184.S79RicaviColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S79Ricavi(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S79RicaviColumn), Me.dt750_184.S79RicaviColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S80AltriRic As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S80AltriRicColumn), Me.dt750_184.S80AltriRicColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dt750_184.S80AltriRicColumn), Value, Me.dt750_184.S80AltriRicColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S80AltriRic(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S80AltriRicColumn), Me.dt750_184.S80AltriRicColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S81VarRimanenze As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S81VarRimanenzeColumn), Me.dt750_184.S81VarRimanenzeColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dt750_184.S81VarRimanenzeColumn), Value, Me.dt750_184.S81VarRimanenzeColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S81VarRimanenze(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S81VarRimanenzeColumn), Me.dt750_184.S81VarRimanenzeColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S82MateriePrime As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S82MateriePrimeColumn), Me.dt750_184.S82MateriePrimeColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dt750_184.S82MateriePrimeColumn), Value, Me.dt750_184.S82MateriePrimeColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S82MateriePrime(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S82MateriePrimeColumn), Me.dt750_184.S82MateriePrimeColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S83CostiDip As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S83CostiDipColumn), Me.dt750_184.S83CostiDipColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dt750_184.S83CostiDipColumn), Value, Me.dt750_184.S83CostiDipColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S83CostiDip(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S83CostiDipColumn), Me.dt750_184.S83CostiDipColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S84SvalAmm As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S84SvalAmmColumn), Me.dt750_184.S84SvalAmmColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dt750_184.S84SvalAmmColumn), Value, Me.dt750_184.S84SvalAmmColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S84SvalAmm(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S84SvalAmmColumn), Me.dt750_184.S84SvalAmmColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S85AltriCosti As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S85AltriCostiColumn), Me.dt750_184.S85AltriCostiColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dt750_184.S85AltriCostiColumn), Value, Me.dt750_184.S85AltriCostiColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S85AltriCosti(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S85AltriCostiColumn), Me.dt750_184.S85AltriCostiColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' The setter stores whatever is assigned. This accessor does not derive the value from the
        ''' amounts above it, so it changes only when it is assigned.
        ''' </summary>
        Public Property S86CostiTot As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S86CostiTotColumn), Me.dt750_184.S86CostiTotColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dt750_184.S86CostiTotColumn), Value, Me.dt750_184.S86CostiTotColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S86CostiTot(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S86CostiTotColumn), Me.dt750_184.S86CostiTotColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Like the total above, this value is stored as assigned and not recomputed here. Changing
        ''' any other amount in the row leaves it as it was.
        ''' </summary>
        Public Property S87RisGestOp As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S87RisGestOpColumn), Me.dt750_184.S87RisGestOpColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dt750_184.S87RisGestOpColumn), Value, Me.dt750_184.S87RisGestOpColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S87RisGestOp(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S87RisGestOpColumn), Me.dt750_184.S87RisGestOpColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S88RicaviDest As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S88RicaviDestColumn), Me.dt750_184.S88RicaviDestColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dt750_184.S88RicaviDestColumn), Value, Me.dt750_184.S88RicaviDestColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S88RicaviDest(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S88RicaviDestColumn), Me.dt750_184.S88RicaviDestColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property S89CostiDest As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S89CostiDestColumn), Me.dt750_184.S89CostiDestColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Me(Me.dt750_184.S89CostiDestColumn), Value, Me.dt750_184.S89CostiDestColumn.ColumnName)
            End Set
        End Property
    End Class

End Class

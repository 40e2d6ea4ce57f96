Partial Public Class ds750_015
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Partial Public Class _750_015Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase

        ''' <summary>
        ''' Cause code, limited to the codes in the list checked by the setter; a rejected value
        ''' leaves the stored code as it was.
        ''' </summary>
        Public Property E1CauseStu As Short
            Get
                ' Columns are addressed by ordinal taken from the table on every call, so
                ' reordering columns in the table does not break this property.
                Dim intColumnIndex As Integer = dt750_015.E1CauseStuColumn.Ordinal
                Dim ValueObject = Me(intColumnIndex)
                Dim ReturnValue = GetFieldShort(ValueObject, dt750_015.E1CauseStuColumn.ColumnName)
                ' The cell is written back after the helper has read it, so even a get goes
                ' through the row's column-set path and raises the usual column change events.
                Me(intColumnIndex) = ValueObject
                Return ReturnValue
            End Get
            Set(ByVal Value As Short)
                ' Allowed codes joined with "|"; keep this in step with the combo that edits the
                ' column, because the setter rejects anything else.
                Dim StrColProperty = "0|1|2|3|4|5|6|14"
                ' This is a substring test on the joined text, not a match on whole entries, so a
                ' code passes if bridator digits appear in a row anywhere in the string. With the
                ' current list that admits exactly 0 to 6 and 14. Adding an entry such as 140
                ' would also admit 40, since "40" would then appear in the text.
                If Not StrColProperty.Contains(Value.ToString()) Then
                    ' The rejection is reported only by a blocking message box, so the caller gets
                    ' no exception and no return value and can't tell that the write was skipped.
                    ' Setting this in a batch or without a UI stops on the dialog.
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna E1CauseStu della tabella 750_015", Value.ToString()))
                    ' Leaves before the column is touched, so the row keeps bridator previous value and
                    ' bridator row state does not change.
                    Exit Property
                End If
                ' The write path runs only for codes that passed the list check above.
                Dim intColumnIndex As Integer = dt750_015.E1CauseStuColumn.Ordinal
                Dim ValueObject = Me(intColumnIndex)
                ' The current cell object is passed in so SetField receives both the old content
                ' and the new value, and works on the same object that is written back next.
                SetField(ValueObject, Value, dt750_015.E1CauseStuColumn.ColumnName)
                ' Writing through the row indexer raises the row's column change events and puts
                ' the change into the row's pending edits.
                Me(intColumnIndex) = ValueObject
            End Set
        End Property

        ''' <summary>
        ''' Same read-then-write-back pattern as above, with no list check, so any string reaches
        ''' SetField.
        ''' </summary>
        Public Property CodComAt As String
            Get
                Dim intColumnIndex As Integer = dt750_015.CodComAtColumn.Ordinal
                Dim ValueObject = Me(intColumnIndex)
                Dim ReturnValue = GetFieldString(ValueObject, dt750_015.CodComAtColumn.ColumnName)
                Me(intColumnIndex) = ValueObject
                Return ReturnValue
            End Get
            Set(ByVal Value As String)
                Dim intColumnIndex As Integer = dt750_015.CodComAtColumn.Ordinal
                Dim ValueObject = Me(intColumnIndex)
                SetField(ValueObject, Value, dt750_015.CodComAtColumn.ColumnName)
                Me(intColumnIndex) = ValueObject
            End Set
        End Property

        Public Property ComAt As String
            Get
                Dim intColumnIndex As Integer = dt750_015.ComAtColumn.Ordinal
                Dim ValueObject = Me(intColumnIndex)
                Dim ReturnValue = GetFieldString(ValueObject, dt750_015.ComAtColumn.ColumnName)
                Me(intColumnIndex) = ValueObject
                Return ReturnValue
            End Get
            Set(ByVal Value As String)
                Dim intColumnIndex As Integer = dt750_015.ComAtColumn.Ordinal
                Dim ValueObject = Me(intColumnIndex)
                SetField(ValueObject, Value, dt750_015.ComAtColumn.ColumnName)
                Me(intColumnIndex) = ValueObject
            End Set
        End Property

        Public Property ProAt As String
            Get
                Dim intColumnIndex As Integer = dt750_015.ProAtColumn.Ordinal
                Dim ValueObject = Me(intColumnIndex)
                Dim ReturnValue = GetFieldString(ValueObject, dt750_015.ProAtColumn.ColumnName)
                Me(intColumnIndex) = ValueObject
                Return ReturnValue
            End Get
            Set(ByVal Value As String)
                Dim intColumnIndex As Integer = dt750_015.ProAtColumn.Ordinal
                Dim ValueObject = Me(intColumnIndex)
                SetField(ValueObject, Value, dt750_015.ProAtColumn.ColumnName)
                Me(intColumnIndex) = ValueObject
            End Set
        End Property

        Public Property IndAt As String
            Get
                Dim intColumnIndex As Integer = dt750_015.IndAtColumn.Ordinal
                Dim ValueObject = Me(intColumnIndex)
                Dim ReturnValue = GetFieldString(ValueObject, dt750_015.IndAtColumn.ColumnName)
                Me(intColumnIndex) = ValueObject
                Return ReturnValue
            End Get
            Set(ByVal Value As String)
                Dim intColumnIndex As Integer = dt750_015.IndAtColumn.Ordinal
                Dim ValueObject = Me(intColumnIndex)
                SetField(ValueObject, Value, dt750_015.IndAtColumn.ColumnName)
                Me(intColumnIndex) = ValueObject
            End Set
        End Property

        Public Property CapAt As String
            Get
                Dim intColumnIndex As Integer = dt750_015.CapAtColumn.Ordinal
                Dim ValueObject = Me(intColumnIndex)
                Dim ReturnValue = GetFieldString(ValueObject, dt750_015.CapAtColumn.ColumnName)
                Me(intColumnIndex) = ValueObject
                Return ReturnValue
            End Get
            Set(ByVal Value As String)
                Dim intColumnIndex As Integer = dt750_015.CapAtColumn.Ordinal
                Dim ValueObject = Me(intColumnIndex)
                SetField(ValueObject, Value, dt750_015.CapAtColumn.ColumnName)
                Me(intColumnIndex) = ValueObject
            End Set
        End Property

        ''' <summary>
        ''' Amount column, read and written as Long; the parameterised overload below reads the same
        ''' column.
        ''' </summary>
        Public Property Q80c1 As Long
            Get
                Dim intColumnIndex As Integer = dt750_015.Q80c1Column.Ordinal
                Dim ValueObject = Me(intColumnIndex)
                ' Reads without the negative flag; use the overload with bolNegative to pass that
                ' flag to GetFieldlong.
                Dim ReturnValue = GetFieldlong(ValueObject, dt750_015.Q80c1Column.ColumnName)
                Me(intColumnIndex) = ValueObject
                Return ReturnValue
            End Get
            Set(ByVal Value As Long)
                Dim intColumnIndex As Integer = dt750_015.Q80c1Column.Ordinal
                Dim ValueObject = Me(intColumnIndex)
                SetField(ValueObject, Value, dt750_015.Q80c1Column.ColumnName)
                Me(intColumnIndex) = ValueObject
            End Set
        End Property

        ''' <summary>
        ''' Reads the same column as Q80c1. The only difference from the plain getter is the
        ''' bolNegative flag passed to GetFieldlong. Being ReadOnly, it has no setter, so all writes
        ''' go through the property without arguments. VB picks between the two by whether an
        ''' argument is given.
        ''' </summary>
        Public ReadOnly Property Q80c1(ByVal bolNegative As Boolean) As Long
            Get
                Dim intColumnIndex As Integer = dt750_015.Q80c1Column.Ordinal
                Dim ValueObject = Me(intColumnIndex)
                ' The flag goes straight through to the helper. The cell is still written back
                ' afterwards, so this read also raises column change events.
                Dim ReturnValue = GetFieldlong(ValueObject, dt750_015.Q80c1Column.ColumnName, bolNegative)
                Me(intColumnIndex) = ValueObject
                Return ReturnValue
            End Get
        End Property

        ''' <summary>
        ''' Same pair as Q80c1: a read/write property and a read-only overload taking bolNegative,
        ''' both on one column.
        ''' </summary>
        Public Property Q80c2 As Long
            Get
                Dim intColumnIndex As Integer = dt750_015.Q80c2Column.Ordinal
                Dim ValueObject = Me(intColumnIndex)
                Dim ReturnValue = GetFieldlong(ValueObject, dt750_015.Q80c2Column.ColumnName)
                Me(intColumnIndex) = ValueObject
                Return ReturnValue
            End Get
            Set(ByVal Value As Long)
                Dim intColumnIndex As Integer = dt750_015.Q80c2Column.Ordinal
                Dim ValueObject = Me(intColumnIndex)
                SetField(ValueObject, Value, dt750_015.Q80c2Column.ColumnName)
                Me(intColumnIndex) = ValueObject
            End Set
        End Property

        Public ReadOnly Property Q80c2(ByVal bolNegative As Boolean) As Long
            Get
                Dim intColumnIndex As Integer = dt750_015.Q80c2Column.Ordinal
                Dim ValueObject = Me(intColumnIndex)
                Dim ReturnValue = GetFieldlong(ValueObject, dt750_015.Q80c2Column.ColumnName, bolNegative)
                Me(intColumnIndex) = ValueObject
                Return ReturnValue
            End Get
        End Property

        ''' <summary>
        ''' Same pattern as the other amount columns: a plain Long read/write and a flagged
        ''' read-only overload on the same column.
        ''' </summary>
        Public Property AmmRit As Long
            Get
                Dim intColumnIndex As Integer = dt750_015.AmmRitColumn.Ordinal
                Dim ValueObject = Me(intColumnIndex)
                Dim ReturnValue = GetFieldlong(ValueObject, dt750_015.AmmRitColumn.ColumnName)
                Me(intColumnIndex) = ValueObject
                Return ReturnValue
            End Get
            Set(ByVal Value As Long)
                Dim intColumnIndex As Integer = dt750_015.AmmRitColumn.Ordinal
                Dim ValueObject = Me(intColumnIndex)
                SetField(ValueObject, Value, dt750_015.AmmRitColumn.ColumnName)
                Me(intColumnIndex) = ValueObject
            End Set
        End Property

        ''' <summary>
        ''' Reads the AmmRit column with the negative flag. It shares the column with the property
        ''' above, so a write there is what this overload returns.
        ''' </summary>
        Public ReadOnly Property AmmRit(ByVal bolNegative As Boolean) As Long
            Get
                Dim intColumnIndex As Integer = dt750_015.AmmRitColumn.Ordinal
                Dim ValueObject = Me(intColumnIndex)
                Dim ReturnValue = GetFieldlong(ValueObject, dt750_015.AmmRitColumn.ColumnName, bolNegative)
                Me(intColumnIndex) = ValueObject
                Return ReturnValue
            End Get
        End Property

        Public Property ReddRic As Long
            Get
                Dim intColumnIndex As Integer = dt750_015.ReddRicColumn.Ordinal
                Dim ValueObject = Me(intColumnIndex)
                Dim ReturnValue = GetFieldlong(ValueObject, dt750_015.ReddRicColumn.ColumnName)
                Me(intColumnIndex) = ValueObject
                Return ReturnValue
            End Get
            Set(ByVal Value As Long)
                Dim intColumnIndex As Integer = dt750_015.ReddRicColumn.Ordinal
                Dim ValueObject = Me(intColumnIndex)
                SetField(ValueObject, Value, dt750_015.ReddRicColumn.ColumnName)
                Me(intColumnIndex) = ValueObject
            End Set
        End Property

        Public ReadOnly Property ReddRic(ByVal bolNegative As Boolean) As Long
            Get
                Dim intColumnIndex As Integer = dt750_015.ReddRicColumn.Ordinal
                Dim ValueObject = Me(intColumnIndex)
                Dim ReturnValue = GetFieldlong(ValueObject, dt750_015.ReddRicColumn.ColumnName, bolNegative)
                Me(intColumnIndex) = ValueObject
                Return ReturnValue
            End Get
        End Property

        ''' <summary>
        ''' The properties from here to E8Magg_29 each come as a Long read/write plus a read-only
        ''' overload with bolNegative over the same column.
        ''' </summary>
        Public Property E2 As Long
            Get
                Dim intColumnIndex As Integer = dt750_015.E2Column.Ordinal
                Dim ValueObject = Me(intColumnIndex)
                Dim ReturnValue = GetFieldlong(ValueObject, dt750_015.E2Column.ColumnName)
                Me(intColumnIndex) = ValueObject
                Return ReturnValue
            End Get
            Set(ByVal Value As Long)
                Dim intColumnIndex As Integer = dt750_015.E2Column.Ordinal
                Dim ValueObject = Me(intColumnIndex)
                SetField(ValueObject, Value, dt750_015.E2Column.ColumnName)
                Me(intColumnIndex) = ValueObject
            End Set
        End Property

        Public ReadOnly Property E2(ByVal bolNegative As Boolean) As Long
            Get
                Dim intColumnIndex As Integer = dt750_015.E2Column.Ordinal
                Dim ValueObject = Me(intColumnIndex)
                Dim ReturnValue = GetFieldlong(ValueObject, dt750_015.E2Column.ColumnName, bolNegative)
                Me(intColumnIndex) = ValueObject
                Return ReturnValue
            End Get
        End Property

        Public Property E3 As Long
            Get
                Dim intColumnIndex As Integer = dt750_015.E3Column.Ordinal
                Dim ValueObject = Me(intColumnIndex)
                Dim ReturnValue = GetFieldlong(ValueObject, dt750_015.E3Column.ColumnName)
                Me(intColumnIndex) = ValueObject
                Return ReturnValue
            End Get
            Set(ByVal Value As Long)
                Dim intColumnIndex As Integer = dt750_015.E3Column.Ordinal
                Dim ValueObject = Me(intColumnIndex)
                SetField(ValueObject, Value, dt750_015.E3Column.ColumnName)
                Me(intColumnIndex) = ValueObject
            End Set
        End Property

        Public ReadOnly Property E3(ByVal bolNegative As Boolean) As Long
            Get
                Dim intColumnIndex As Integer = dt750_015.E3Column.Ordinal
                Dim ValueObject = Me(intColumnIndex)
                Dim ReturnValue = GetFieldlong(ValueObject, dt750_015.E3Column.ColumnName, bolNegative)
                Me(intColumnIndex) = ValueObject
                Return ReturnValue
            End Get
        End Property

        Public Property E4 As Long
            Get
                Dim intColumnIndex As Integer = dt750_015.E4Column.Ordinal
                Dim ValueObject = Me(intColumnIndex)
                Dim ReturnValue = GetFieldlong(ValueObject, dt750_015.E4Column.ColumnName)
                Me(intColumnIndex) = ValueObject
                Return ReturnValue
            End Get
            Set(ByVal Value As Long)
                Dim intColumnIndex As Integer = dt750_015.E4Column.Ordinal
                Dim ValueObject = Me(intColumnIndex)
                SetField(ValueObject, Value, dt750_015.E4Column.ColumnName)
                Me(intColumnIndex) = ValueObject
            End Set
        End Property

        Public ReadOnly Property E4(ByVal bolNegative As Boolean) As Long
            Get
                Dim intColumnIndex As Integer = dt750_015.E4Column.Ordinal
                Dim ValueObject = Me(intColumnIndex)
                Dim ReturnValue = GetFieldlong(ValueObject, dt750_015.E4Column.ColumnName, bolNegative)
                Me(intColumnIndex) = ValueObject
                Return ReturnValue
            End Get
        End Property

        Public Property E5Altro As Long
            Get
                Dim intColumnIndex As Integer = dt750_015.E5AltroColumn.Ordinal
                Dim ValueObject = Me(intColumnIndex)
                Dim ReturnValue = GetFieldlong(ValueObject, dt750_015.E5AltroColumn.ColumnName)
                Me(intColumnIndex) = ValueObject
                Return ReturnValue
            End Get
            Set(ByVal Value As Long)
                Dim intColumnIndex As Integer = dt750_015.E5AltroColumn.Ordinal
                Dim ValueObject = Me(intColumnIndex)
                SetField(ValueObject, Value, dt750_015.E5AltroColumn.ColumnName)
                Me(intColumnIndex) = ValueObject
            End Set
        End Property

        Public ReadOnly Property E5Altro(ByVal bolNegative As Boolean) As Long
            Get
                Dim intColumnIndex As Integer = dt750_015.E5AltroColumn.Ordinal
                Dim ValueObject = Me(intColumnIndex)
                Dim ReturnValue = GetFieldlong(ValueObject, dt750_015.E5AltroColumn.ColumnName, bolNegative)
                Me(intColumnIndex) = ValueObject
                Return ReturnValue
            End Get
        End Property

        Public Property E5DiCuiPar As Long
            Get
                Dim intColumnIndex As Integer = dt750_015.E5DiCuiParColumn.Ordinal
                Dim ValueObject = Me(intColumnIndex)
                Dim ReturnValue = GetFieldlong(ValueObject, dt750_015.E5DiCuiParColumn.ColumnName)
                Me(intColumnIndex) = ValueObject
                Return ReturnValue
            End Get
            Set(ByVal Value As Long)
                Dim intColumnIndex As Integer = dt750_015.E5DiCuiParColumn.Ordinal
                Dim ValueObject = Me(intColumnIndex)
                SetField(ValueObject, Value, dt750_015.E5DiCuiParColumn.ColumnName)
                Me(intColumnIndex) = ValueObject
            End Set
        End Property

        Public ReadOnly Property E5DiCuiPar(ByVal bolNegative As Boolean) As Long
            Get
                Dim intColumnIndex As Integer = dt750_015.E5DiCuiParColumn.Ordinal
                Dim ValueObject = Me(intColumnIndex)
                Dim ReturnValue = GetFieldlong(ValueObject, dt750_015.E5DiCuiParColumn.ColumnName, bolNegative)
                Me(intColumnIndex) = ValueObject
                Return ReturnValue
            End Get
        End Property

        ''' <summary>
        ''' E5 and the E5Altro and E5DiCuiPar properties are stored in separate columns; nothing in
        ''' this row ties their values to each other when one is set.
        ''' </summary>
        Public Property E5 As Long
            Get
                Dim intColumnIndex As Integer = dt750_015.E5Column.Ordinal
                Dim ValueObject = Me(intColumnIndex)
                Dim ReturnValue = GetFieldlong(ValueObject, dt750_015.E5Column.ColumnName)
                Me(intColumnIndex) = ValueObject
                Return ReturnValue
            End Get
            Set(ByVal Value As Long)
                Dim intColumnIndex As Integer = dt750_015.E5Column.Ordinal
                Dim ValueObject = Me(intColumnIndex)
                SetField(ValueObject, Value, dt750_015.E5Column.ColumnName)
                Me(intColumnIndex) = ValueObject
            End Set
        End Property

        Public ReadOnly Property E5(ByVal bolNegative As Boolean) As Long
            Get
                Dim intColumnIndex As Integer = dt750_015.E5Column.Ordinal
                Dim ValueObject = Me(intColumnIndex)
                Dim ReturnValue = GetFieldlong(ValueObject, dt750_015.E5Column.ColumnName, bolNegative)
                Me(intColumnIndex) = ValueObject
                Return ReturnValue
            End Get
        End Property

        Public Property E6 As Long
            Get
                Dim intColumnIndex As Integer = dt750_015.E6Column.Ordinal
                Dim ValueObject = Me(intColumnIndex)
                Dim ReturnValue = GetFieldlong(ValueObject, dt750_015.E6Column.ColumnName)
                Me(intColumnIndex) = ValueObject
                Return ReturnValue
            End Get
            Set(ByVal Value As Long)
                Dim intColumnIndex As Integer = dt750_015.E6Column.Ordinal
                Dim ValueObject = Me(intColumnIndex)
                SetField(ValueObject, Value, dt750_015.E6Column.ColumnName)
                Me(intColumnIndex) = ValueObject
            End Set
        End Property

        Public ReadOnly Property E6(ByVal bolNegative As Boolean) As Long
            Get
                Dim intColumnIndex As Integer = dt750_015.E6Column.Ordinal
                Dim ValueObject = Me(intColumnIndex)
                Dim ReturnValue = GetFieldlong(ValueObject, dt750_015.E6Column.ColumnName, bolNegative)
                Me(intColumnIndex) = ValueObject
                Return ReturnValue
            End Get
        End Property

        Public Property E7QuoteAmm As Long
            Get
                Dim intColumnIndex As Integer = dt750_015.E7QuoteAmmColumn.Ordinal
                Dim ValueObject = Me(intColumnIndex)
                Dim ReturnValue = GetFieldlong(ValueObject, dt750_015.E7QuoteAmmColumn.ColumnName)
                Me(intColumnIndex) = ValueObject
                Return ReturnValue
            End Get
            Set(ByVal Value As Long)
                Dim intColumnIndex As Integer = dt750_015.E7QuoteAmmColumn.Ordinal
                Dim ValueObject = Me(intColumnIndex)
                SetField(ValueObject, Value, dt750_015.E7QuoteAmmColumn.ColumnName)
                Me(intColumnIndex) = ValueObject
            End Set
        End Property

        Public ReadOnly Property E7QuoteAmm(ByVal bolNegative As Boolean) As Long
            Get
                Dim intColumnIndex As Integer = dt750_015.E7QuoteAmmColumn.Ordinal
                Dim ValueObject = Me(intColumnIndex)
                Dim ReturnValue = GetFieldlong(ValueObject, dt750_015.E7QuoteAmmColumn.ColumnName, bolNegative)
                Me(intColumnIndex) = ValueObject
                Return ReturnValue
            End Get
        End Property

        Public Property E7Magg As Long
            Get
                Dim intColumnIndex As Integer = dt750_015.E7MaggColumn.Ordinal
                Dim ValueObject = Me(intColumnIndex)
                Dim ReturnValue = GetFieldlong(ValueObject, dt750_015.E7MaggColumn.ColumnName)
                Me(intColumnIndex) = ValueObject
                Return ReturnValue
            End Get
            Set(ByVal Value As Long)
                Dim intColumnIndex As Integer = dt750_015.E7MaggColumn.Ordinal
                Dim ValueObject = Me(intColumnIndex)
                SetField(ValueObject, Value, dt750_015.E7MaggColumn.ColumnName)
                Me(intColumnIndex) = ValueObject
            End Set
        End Property

        Public ReadOnly Property E7Magg(ByVal bolNegative As Boolean) As Long
            Get
                Dim intColumnIndex As Integer = dt750_015.E7MaggColumn.Ordinal
                Dim ValueObject = Me(intColumnIndex)
                Dim ReturnValue = GetFieldlong(ValueObject, dt750_015.E7MaggColumn.ColumnName, bolNegative)
                Me(intColumnIndex) = ValueObject
                Return ReturnValue
            End Get
        End Property

        Public Property E7Magg_29 As Long
            Get
                Dim intColumnIndex As Integer = dt750_015.E7Magg_29Column.Ordinal
                Dim ValueObject = Me(intColumnIndex)
                Dim ReturnValue = GetFieldlong(ValueObject, dt750_015.E7Magg_29Column.ColumnName)
                Me(intColumnIndex) = ValueObject
                Return ReturnValue
            End Get
            Set(ByVal Value As Long)
                Dim intColumnIndex As Integer = dt750_015.E7Magg_29Column.Ordinal
                Dim ValueObject = Me(intColumnIndex)
                SetField(ValueObject, Value, dt750_015.E7Magg_29Column.ColumnName)
                Me(intColumnIndex) = ValueObject
            End Set
        End Property

        Public ReadOnly Property E7Magg_29(ByVal bolNegative As Boolean) As Long
            Get
                Dim intColumnIndex As Integer = dt750_015.E7Magg_29Column.Ordinal
                Dim ValueObject = Me(intColumnIndex)
                Dim ReturnValue = GetFieldlong(ValueObject, dt750_015.E7Magg_29Column.ColumnName, bolNegative)
                Me(intColumnIndex) = ValueObject
                Return ReturnValue
            End Get
        End Property

        Public Property E7c1 As Long
            Get
                Dim intColumnIndex As Integer = dt750_015.E7c1Column.Ordinal
                Dim ValueObject = Me(intColumnIndex)
                Dim ReturnValue = GetFieldlong(ValueObject, dt750_015.E7c1Column.ColumnName)
                Me(intColumnIndex) = ValueObject
                Return ReturnValue
            End Get
            Set(ByVal Value As Long)
                Dim intColumnIndex As Integer = dt750_015.E7c1Column.Ordinal
                Dim ValueObject = Me(intColumnIndex)
                SetField(ValueObject, Value, dt750_015.E7c1Column.ColumnName)
                Me(intColumnIndex) = ValueObject
            End Set
        End Property

        Public ReadOnly Property E7c1(ByVal bolNegative As Boolean) As Long
            Get
                Dim intColumnIndex As Integer = dt750_015.E7c1Column.Ordinal
                Dim ValueObject = Me(intColumnIndex)
                Dim ReturnValue = GetFieldlong(ValueObject, dt750_015.E7c1Column.ColumnName, bolNegative)
                Me(intColumnIndex) = ValueObject
                Return ReturnValue
            End Get
        End Property

        ''' <summary>
        ''' E7 has bridator own column, separate from E7QuoteAmm, E7Magg, E7Magg_29 and E7c1; setting any
        ''' of those leaves E7 as stored.
        ''' </summary>
        Public Property E7 As Long
            Get
                Dim intColumnIndex As Integer = dt750_015.E7Column.Ordinal
                Dim ValueObject = Me(intColumnIndex)
                Dim ReturnValue = GetFieldlong(ValueObject, dt750_015.E7Column.ColumnName)
                Me(intColumnIndex) = ValueObject
                Return ReturnValue
            End Get
            Set(ByVal Value As Long)
                Dim intColumnIndex As Integer = dt750_015.E7Column.Ordinal
                Dim ValueObject = Me(intColumnIndex)
                SetField(ValueObject, Value, dt750_015.E7Column.ColumnName)
                Me(intColumnIndex) = ValueObject
            End Set
        End Property

        Public ReadOnly Property E7(ByVal bolNegative As Boolean) As Long
            Get
                Dim intColumnIndex As Integer = dt750_015.E7Column.Ordinal
                Dim ValueObject = Me(intColumnIndex)
                Dim ReturnValue = GetFieldlong(ValueObject, dt750_015.E7Column.ColumnName, bolNegative)
                Me(intColumnIndex) = ValueObject
                Return ReturnValue
            End Get
        End Property

        Public Property E8Canoni As Long
            Get
                Dim intColumnIndex As Integer = dt750_015.E8CanoniColumn.Ordinal
                Dim ValueObject = Me(intColumnIndex)
                Dim ReturnValue = GetFieldlong(ValueObject, dt750_015.E8CanoniColumn.ColumnName)
                Me(intColumnIndex) = ValueObject
                Return ReturnValue
            End Get
            Set(ByVal Value As Long)
                Dim intColumnIndex As Integer = dt750_015.E8CanoniColumn.Ordinal
                Dim ValueObject = Me(intColumnIndex)
                SetField(ValueObject, Value, dt750_015.E8CanoniColumn.ColumnName)
                Me(intColumnIndex) = ValueObject
            End Set
        End Property

        Public ReadOnly Property E8Canoni(ByVal bolNegative As Boolean) As Long
            Get
                Dim intColumnIndex As Integer = dt750_015.E8CanoniColumn.Ordinal
                Dim ValueObject = Me(intColumnIndex)
                Dim ReturnValue = GetFieldlong(ValueObject, dt750_015.E8CanoniColumn.ColumnName, bolNegative)
                Me(intColumnIndex) = ValueObject
                Return ReturnValue
            End Get
        End Property

        Public Property E8Magg As Long
            Get
                Dim intColumnIndex As Integer = dt750_015.E8MaggColumn.Ordinal
                Dim ValueObject = Me(intColumnIndex)
                Dim ReturnValue = GetFieldlong(ValueObject, dt750_015.E8MaggColumn.ColumnName)
                Me(intColumnIndex) = ValueObject
                Return ReturnValue
            End Get
            Set(ByVal Value As Long)
                Dim intColumnIndex As Integer = dt750_015.E8MaggColumn.Ordinal
                Dim ValueObject = Me(intColumnIndex)
                SetField(ValueObject, Value, dt750_015.E8MaggColumn.ColumnName)
                Me(intColumnIndex) = ValueObject
            End Set
        End Property

        Public ReadOnly Property E8Magg(ByVal bolNegative As Boolean) As Long
            Get
                Dim intColumnIndex As Integer = dt750_015.E8MaggColumn.Ordinal
                Dim ValueObject = Me(intColumnIndex)
                Dim ReturnValue = GetFieldlong(ValueObject, dt750_015.E8MaggColumn.ColumnName, bolNegative)
                Me(intColumnIndex) = ValueObject
                Return ReturnValue
            End Get
        End Property

        Public Property E8Magg_29 As Long
            Get
                Dim intColumnIndex As Integer = dt750_015.E8Magg_29Column.Ordinal
                Dim ValueObject = Me(intColumnIndex)
                Dim ReturnValue = GetFieldlong(ValueObject, dt750_015.E8Magg_29Column.ColumnName)
                Me(intColumnIndex) = ValueObject
                Return ReturnValue
            End Get
            Set(ByVal Value As Long)
                Dim intColumnIndex As Integer = dt750_015.E8Magg_29Column.Ordinal
                Dim ValueObject = Me(intColumnIndex)
                SetField(ValueObject, Value, dt750_015.E8Magg_29Column.ColumnName)
                Me(intColumnIndex) = ValueObject
            End Set
        End Property

        Public ReadOnly Property E8Magg_29(ByVal bolNegative As Boolean) As Long
            Get
                Dim intColumnIndex As Integer = dt750_015.E8Magg_29Column.Ordinal
                Dim ValueObject = Me(intColumnIndex)
                Dim ReturnValue = GetFieldlong(ValueObject, dt750_015.E8Magg_29Column.ColumnName, bolNegative)
                Me(intColumnIndex) = ValueObject
                Return ReturnValue
            End Get
        End Property

        ''' <summary>
        ''' E8c1 offers only the plain Long read/write; it has no overload taking bolNegative, so a
        ''' flagged read must go through GetFieldlong directly.
        ''' </summary>
        Public Property E8c1 As Long
            Get
                Dim intColumnIndex As Integer = dt750_015.E8c1Column.Ordinal
                Dim ValueObject = Me(intColumnIndex)
                Dim ReturnValue = GetFieldlong(ValueObject, dt750_015.E8c1Column.ColumnName)
                Me(intColumnIndex) = ValueObject
                Return ReturnValue
            End Get
            Set(ByVal Value As Long)
                ' Same write path as the other amounts: the current cell is handed to SetField and
                ' then stored back through the row indexer.
                Dim intColumnIndex As Integer = dt750_015.E8c1Column.Ordinal
                Dim ValueObject = Me(intColumnIndex)
                SetField(ValueObject, Value, dt750_015.E8c1Column.ColumnName)
                Me(intColumnIndex) = ValueObject
            End Set
        End Property

    End Class

End Class

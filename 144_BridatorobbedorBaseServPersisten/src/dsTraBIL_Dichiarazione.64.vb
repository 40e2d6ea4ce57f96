Imports System
Imports System.Data
Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class dsTraBIL_Dichiarazione
    Inherits DataSetBase

    Partial Public Class _BIL_006Row
        Inherits DataRowBase

#Region " Properties "

        ''' <summary>
        ''' This overload is ReadOnly, so the first item's quota cannot be assigned through it. Each
        ''' read must say whether negative amounts are handled.
        ''' </summary>
        Public ReadOnly Property QuotaAVI1(ByVal bolNegative As Boolean) As Int64
            Get
                ' Me(column) returns the raw cell as Object, which ADO.NET gives as DBNull.Value
                ' for an unset cell. The Int64 result comes from GetFieldlong, which receives the
                ' caller's flag unchanged.
                Return Me.GetFieldlong(Of Object)(Me(Me.dtBIL_006.QuotaAVI1Column), Me.dtBIL_006.QuotaAVI1Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' The parameterless form is the read/write one. Bridator getter always passes False for the
        ''' negative flag, so RiepCopPerdAVI1 and RiepCopPerdAVI1(False) read the same value.
        ''' </summary>
        Public Property RiepCopPerdAVI1() As Int64
            Get
                ' The column appears twice, once to fetch the cell and once by name. Both come
                ' from the same dtBIL_006 member, so they always refer to one column.
                Return Me.GetFieldlong(Of Object)(Me(Me.dtBIL_006.RiepCopPerdAVI1Column), Me.dtBIL_006.RiepCopPerdAVI1Column.ColumnName, False)
            End Get
            Set(ByVal Value As Int64)
                ' The setter hands Value over as an Int64 with no negative flag. The flag exists
                ' only on the read side of these properties.
                Me.SetField(Of Int64)(Me(Me.dtBIL_006.RiepCopPerdAVI1Column), Value, Me.dtBIL_006.RiepCopPerdAVI1Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Visual Basic allows a property to be overloaded by bridator parameter list. This ReadOnly
        ''' overload shares the column of the property above and only forwards the caller's flag.
        ''' Passing True is the only way shown here to read the value with negative-amount handling.
        ''' </summary>
        Public ReadOnly Property RiepCopPerdAVI1(ByVal bolNegative As Boolean) As Int64
            Get
                Return Me.GetFieldlong(Of Object)(Me(Me.dtBIL_006.RiepCopPerdAVI1Column), Me.dtBIL_006.RiepCopPerdAVI1Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Coverage items I, II and III follow the same pair layout: a read/write property that
        ''' reads with False and a ReadOnly overload that forwards the flag. When renaming or moving
        ''' a column, change both halves of the pair together, or the two reads will come from
        ''' different columns.
        ''' </summary>
        Public Property RiepCopPerdIAVI1() As Int64
            Get
                Return Me.GetFieldlong(Of Object)(Me(Me.dtBIL_006.RiepCopPerdIAVI1Column), Me.dtBIL_006.RiepCopPerdIAVI1Column.ColumnName, False)
            End Get
            Set(ByVal Value As Int64)
                Me.SetField(Of Int64)(Me(Me.dtBIL_006.RiepCopPerdIAVI1Column), Value, Me.dtBIL_006.RiepCopPerdIAVI1Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property RiepCopPerdIAVI1(ByVal bolNegative As Boolean) As Int64
            Get
                Return Me.GetFieldlong(Of Object)(Me(Me.dtBIL_006.RiepCopPerdIAVI1Column), Me.dtBIL_006.RiepCopPerdIAVI1Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property RiepCopPerdIIAVI1() As Int64
            Get
                Return Me.GetFieldlong(Of Object)(Me(Me.dtBIL_006.RiepCopPerdIIAVI1Column), Me.dtBIL_006.RiepCopPerdIIAVI1Column.ColumnName, False)
            End Get
            Set(ByVal Value As Int64)
                Me.SetField(Of Int64)(Me(Me.dtBIL_006.RiepCopPerdIIAVI1Column), Value, Me.dtBIL_006.RiepCopPerdIIAVI1Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property RiepCopPerdIIAVI1(ByVal bolNegative As Boolean) As Int64
            Get
                Return Me.GetFieldlong(Of Object)(Me(Me.dtBIL_006.RiepCopPerdIIAVI1Column), Me.dtBIL_006.RiepCopPerdIIAVI1Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property RiepCopPerdIIIAVI1() As Int64
            Get
                Return Me.GetFieldlong(Of Object)(Me(Me.dtBIL_006.RiepCopPerdIIIAVI1Column), Me.dtBIL_006.RiepCopPerdIIIAVI1Column.ColumnName, False)
            End Get
            Set(ByVal Value As Int64)
                Me.SetField(Of Int64)(Me(Me.dtBIL_006.RiepCopPerdIIIAVI1Column), Value, Me.dtBIL_006.RiepCopPerdIIIAVI1Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property RiepCopPerdIIIAVI1(ByVal bolNegative As Boolean) As Int64
            Get
                Return Me.GetFieldlong(Of Object)(Me(Me.dtBIL_006.RiepCopPerdIIIAVI1Column), Me.dtBIL_006.RiepCopPerdIIIAVI1Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' The other-use summaries repeat the loss-coverage layout column for column. Only the
        ''' suffix AVI1, AVI2 or AVI3 and the column member differ.
        ''' </summary>
        Public Property RiepAltreAVI1() As Int64
            Get
                Return Me.GetFieldlong(Of Object)(Me(Me.dtBIL_006.RiepAltreAVI1Column), Me.dtBIL_006.RiepAltreAVI1Column.ColumnName, False)
            End Get
            Set(ByVal Value As Int64)
                Me.SetField(Of Int64)(Me(Me.dtBIL_006.RiepAltreAVI1Column), Value, Me.dtBIL_006.RiepAltreAVI1Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property RiepAltreAVI1(ByVal bolNegative As Boolean) As Int64
            Get
                Return Me.GetFieldlong(Of Object)(Me(Me.dtBIL_006.RiepAltreAVI1Column), Me.dtBIL_006.RiepAltreAVI1Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property RiepAltreIAVI1() As Int64
            Get
                Return Me.GetFieldlong(Of Object)(Me(Me.dtBIL_006.RiepAltreIAVI1Column), Me.dtBIL_006.RiepAltreIAVI1Column.ColumnName, False)
            End Get
            Set(ByVal Value As Int64)
                Me.SetField(Of Int64)(Me(Me.dtBIL_006.RiepAltreIAVI1Column), Value, Me.dtBIL_006.RiepAltreIAVI1Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property RiepAltreIAVI1(ByVal bolNegative As Boolean) As Int64
            Get
                Return Me.GetFieldlong(Of Object)(Me(Me.dtBIL_006.RiepAltreIAVI1Column), Me.dtBIL_006.RiepAltreIAVI1Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property RiepAltreIIAVI1() As Int64
            Get
                Return Me.GetFieldlong(Of Object)(Me(Me.dtBIL_006.RiepAltreIIAVI1Column), Me.dtBIL_006.RiepAltreIIAVI1Column.ColumnName, False)
            End Get
            Set(ByVal Value As Int64)
                Me.SetField(Of Int64)(Me(Me.dtBIL_006.RiepAltreIIAVI1Column), Value, Me.dtBIL_006.RiepAltreIIAVI1Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property RiepAltreIIAVI1(ByVal bolNegative As Boolean) As Int64
            Get
                Return Me.GetFieldlong(Of Object)(Me(Me.dtBIL_006.RiepAltreIIAVI1Column), Me.dtBIL_006.RiepAltreIIAVI1Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property RiepAltreIIIAVI1() As Int64
            Get
                Return Me.GetFieldlong(Of Object)(Me(Me.dtBIL_006.RiepAltreIIIAVI1Column), Me.dtBIL_006.RiepAltreIIIAVI1Column.ColumnName, False)
            End Get
            Set(ByVal Value As Int64)
                Me.SetField(Of Int64)(Me(Me.dtBIL_006.RiepAltreIIIAVI1Column), Value, Me.dtBIL_006.RiepAltreIIIAVI1Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property RiepAltreIIIAVI1(ByVal bolNegative As Boolean) As Int64
            Get
                Return Me.GetFieldlong(Of Object)(Me(Me.dtBIL_006.RiepAltreIIIAVI1Column), Me.dtBIL_006.RiepAltreIIIAVI1Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Text columns have no negative-flag overload. GetFieldString receives only the raw cell
        ''' and the column name.
        ''' </summary>
        Public Property OrigineAVI2() As String
            Get
                Return Me.GetFieldString(Of Object)(Me(Me.dtBIL_006.OrigineAVI2Column), Me.dtBIL_006.OrigineAVI2Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                ' SetField(Of String) passes the value as a String, so this column is never routed
                ' through the Int64 path used by the amount properties.
                Me.SetField(Of String)(Me(Me.dtBIL_006.OrigineAVI2Column), Value, Me.dtBIL_006.OrigineAVI2Column.ColumnName)
            End Set
        End Property

        Public Property PossibAVI2() As String
            Get
                Return Me.GetFieldString(Of Object)(Me(Me.dtBIL_006.PossibAVI2Column), Me.dtBIL_006.PossibAVI2Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Of String)(Me(Me.dtBIL_006.PossibAVI2Column), Value, Me.dtBIL_006.PossibAVI2Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Unlike QuotaAVI1 above, this quota has a read/write form as well as the flagged ReadOnly
        ''' overload. Assignments therefore go through this property.
        ''' </summary>
        Public Property QuotaAVI2() As Int64
            Get
                Return Me.GetFieldlong(Of Object)(Me(Me.dtBIL_006.QuotaAVI2Column), Me.dtBIL_006.QuotaAVI2Column.ColumnName, False)
            End Get
            Set(ByVal Value As Int64)
                Me.SetField(Of Int64)(Me(Me.dtBIL_006.QuotaAVI2Column), Value, Me.dtBIL_006.QuotaAVI2Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Reads the same QuotaAVI2 column as the property above. QuotaAVI2(False) and QuotaAVI2
        ''' return the same value.
        ''' </summary>
        Public ReadOnly Property QuotaAVI2(ByVal bolNegative As Boolean) As Int64
            Get
                Return Me.GetFieldlong(Of Object)(Me(Me.dtBIL_006.QuotaAVI2Column), Me.dtBIL_006.QuotaAVI2Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' The second reserve item repeats the first item's coverage and other-use pairs, each
        ''' bound to bridator own AVI2 column.
        ''' </summary>
        Public Property RiepCopPerdAVI2() As Int64
            Get
                Return Me.GetFieldlong(Of Object)(Me(Me.dtBIL_006.RiepCopPerdAVI2Column), Me.dtBIL_006.RiepCopPerdAVI2Column.ColumnName, False)
            End Get
            Set(ByVal Value As Int64)
                Me.SetField(Of Int64)(Me(Me.dtBIL_006.RiepCopPerdAVI2Column), Value, Me.dtBIL_006.RiepCopPerdAVI2Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property RiepCopPerdAVI2(ByVal bolNegative As Boolean) As Int64
            Get
                Return Me.GetFieldlong(Of Object)(Me(Me.dtBIL_006.RiepCopPerdAVI2Column), Me.dtBIL_006.RiepCopPerdAVI2Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property RiepCopPerdIAVI2() As Int64
            Get
                Return Me.GetFieldlong(Of Object)(Me(Me.dtBIL_006.RiepCopPerdIAVI2Column), Me.dtBIL_006.RiepCopPerdIAVI2Column.ColumnName, False)
            End Get
            Set(ByVal Value As Int64)
                Me.SetField(Of Int64)(Me(Me.dtBIL_006.RiepCopPerdIAVI2Column), Value, Me.dtBIL_006.RiepCopPerdIAVI2Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property RiepCopPerdIAVI2(ByVal bolNegative As Boolean) As Int64
            Get
                Return Me.GetFieldlong(Of Object)(Me(Me.dtBIL_006.RiepCopPerdIAVI2Column), Me.dtBIL_006.RiepCopPerdIAVI2Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property RiepCopPerdIIAVI2() As Int64
            Get
                Return Me.GetFieldlong(Of Object)(Me(Me.dtBIL_006.RiepCopPerdIIAVI2Column), Me.dtBIL_006.RiepCopPerdIIAVI2Column.ColumnName, False)
            End Get
            Set(ByVal Value As Int64)
                Me.SetField(Of Int64)(Me(Me.dtBIL_006.RiepCopPerdIIAVI2Column), Value, Me.dtBIL_006.RiepCopPerdIIAVI2Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property RiepCopPerdIIAVI2(ByVal bolNegative As Boolean) As Int64
            Get
                Return Me.GetFieldlong(Of Object)(Me(Me.dtBIL_006.RiepCopPerdIIAVI2Column), Me.dtBIL_006.RiepCopPerdIIAVI2Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property RiepCopPerdIIIAVI2() As Int64
            Get
                Return Me.GetFieldlong(Of Object)(Me(Me.dtBIL_006.RiepCopPerdIIIAVI2Column), Me.dtBIL_006.RiepCopPerdIIIAVI2Column.ColumnName, False)
            End Get
            Set(ByVal Value As Int64)
                Me.SetField(Of Int64)(Me(Me.dtBIL_006.RiepCopPerdIIIAVI2Column), Value, Me.dtBIL_006.RiepCopPerdIIIAVI2Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property RiepCopPerdIIIAVI2(ByVal bolNegative As Boolean) As Int64
            Get
                Return Me.GetFieldlong(Of Object)(Me(Me.dtBIL_006.RiepCopPerdIIIAVI2Column), Me.dtBIL_006.RiepCopPerdIIIAVI2Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property RiepAltreAVI2() As Int64
            Get
                Return Me.GetFieldlong(Of Object)(Me(Me.dtBIL_006.RiepAltreAVI2Column), Me.dtBIL_006.RiepAltreAVI2Column.ColumnName, False)
            End Get
            Set(ByVal Value As Int64)
                Me.SetField(Of Int64)(Me(Me.dtBIL_006.RiepAltreAVI2Column), Value, Me.dtBIL_006.RiepAltreAVI2Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property RiepAltreAVI2(ByVal bolNegative As Boolean) As Int64
            Get
                Return Me.GetFieldlong(Of Object)(Me(Me.dtBIL_006.RiepAltreAVI2Column), Me.dtBIL_006.RiepAltreAVI2Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property RiepAltreIAVI2() As Int64
            Get
                Return Me.GetFieldlong(Of Object)(Me(Me.dtBIL_006.RiepAltreIAVI2Column), Me.dtBIL_006.RiepAltreIAVI2Column.ColumnName, False)
            End Get
            Set(ByVal Value As Int64)
                Me.SetField(Of Int64)(Me(Me.dtBIL_006.RiepAltreIAVI2Column), Value, Me.dtBIL_006.RiepAltreIAVI2Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property RiepAltreIAVI2(ByVal bolNegative As Boolean) As Int64
            Get
                Return Me.GetFieldlong(Of Object)(Me(Me.dtBIL_006.RiepAltreIAVI2Column), Me.dtBIL_006.RiepAltreIAVI2Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property RiepAltreIIAVI2() As Int64
            Get
                Return Me.GetFieldlong(Of Object)(Me(Me.dtBIL_006.RiepAltreIIAVI2Column), Me.dtBIL_006.RiepAltreIIAVI2Column.ColumnName, False)
            End Get
            Set(ByVal Value As Int64)
                Me.SetField(Of Int64)(Me(Me.dtBIL_006.RiepAltreIIAVI2Column), Value, Me.dtBIL_006.RiepAltreIIAVI2Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property RiepAltreIIAVI2(ByVal bolNegative As Boolean) As Int64
            Get
                Return Me.GetFieldlong(Of Object)(Me(Me.dtBIL_006.RiepAltreIIAVI2Column), Me.dtBIL_006.RiepAltreIIAVI2Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property RiepAltreIIIAVI2() As Int64
            Get
                Return Me.GetFieldlong(Of Object)(Me(Me.dtBIL_006.RiepAltreIIIAVI2Column), Me.dtBIL_006.RiepAltreIIIAVI2Column.ColumnName, False)
            End Get
            Set(ByVal Value As Int64)
                Me.SetField(Of Int64)(Me(Me.dtBIL_006.RiepAltreIIIAVI2Column), Value, Me.dtBIL_006.RiepAltreIIIAVI2Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property RiepAltreIIIAVI2(ByVal bolNegative As Boolean) As Int64
            Get
                Return Me.GetFieldlong(Of Object)(Me(Me.dtBIL_006.RiepAltreIIIAVI2Column), Me.dtBIL_006.RiepAltreIIIAVI2Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' The third item's origin and usable-purpose texts follow the same pattern as the second
        ''' item's. Both are read and written without a negative flag.
        ''' </summary>
        Public Property OrigineAVI3() As String
            Get
                Return Me.GetFieldString(Of Object)(Me(Me.dtBIL_006.OrigineAVI3Column), Me.dtBIL_006.OrigineAVI3Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Of String)(Me(Me.dtBIL_006.OrigineAVI3Column), Value, Me.dtBIL_006.OrigineAVI3Column.ColumnName)
            End Set
        End Property

        Public Property PossibAVI3() As String
            Get
                Return Me.GetFieldString(Of Object)(Me(Me.dtBIL_006.PossibAVI3Column), Me.dtBIL_006.PossibAVI3Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Of String)(Me(Me.dtBIL_006.PossibAVI3Column), Value, Me.dtBIL_006.PossibAVI3Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' As for the second item, QuotaAVI3 can be written here and read either way. Both
        ''' overloads address QuotaAVI3Column.
        ''' </summary>
        Public Property QuotaAVI3() As Int64
            Get
                Return Me.GetFieldlong(Of Object)(Me(Me.dtBIL_006.QuotaAVI3Column), Me.dtBIL_006.QuotaAVI3Column.ColumnName, False)
            End Get
            Set(ByVal Value As Int64)
                Me.SetField(Of Int64)(Me(Me.dtBIL_006.QuotaAVI3Column), Value, Me.dtBIL_006.QuotaAVI3Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' The flag is forwarded unchanged, so a caller that passes False gets the same result as
        ''' the parameterless getter above.
        ''' </summary>
        Public ReadOnly Property QuotaAVI3(ByVal bolNegative As Boolean) As Int64
            Get
                Return Me.GetFieldlong(Of Object)(Me(Me.dtBIL_006.QuotaAVI3Column), Me.dtBIL_006.QuotaAVI3Column.ColumnName, bolNegative)
            End Get
        End Property

#End Region

    End Class

End Class

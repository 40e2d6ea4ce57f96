Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class dsTraBIL_Dichiarazione
    Inherits DataSetBase

    Partial Public Class _BIL_006Row
        Inherits DataRowBase

        ''' <summary>
        ''' D14 exists only in this ReadOnly flagged form, so this row offers no way to write D14.
        ''' The other amounts pair a writable property with a read-only flagged overload.
        ''' </summary>
        Public ReadOnly Property D14(ByVal bolNegative As Boolean) As Int64
            Get
                ' The flag is passed unchanged to GetFieldlong. Whatever sign handling applies is
                ' decided in the base row, not in this accessor.
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_006.D14Column), Me.dtBIL_006.D14Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' This getter is the same read as VarD14(False), so both forms return the same value when
        ''' the flag is False. If the column is renamed or swapped, update every accessor of the
        ''' pair together.
        ''' </summary>
        Public Property VarD14() As Int64
            Get
                ' Each accessor names bridator column twice: once to fetch the cell and once for bridator
                ' ColumnName. Both must name the same column. A half-edited copy reads one column
                ' while reporting another column's name to the base row.
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_006.VarD14Column), Me.dtBIL_006.VarD14Column.ColumnName, False)
            End Get
            Set(value As Int64)
                ' Writes go only through this parameterless form, because the flagged overload is
                ' ReadOnly. This setter applies no sign change of bridator own and hands the value to
                ' SetField together with the current cell value.
                MyBase.SetField(MyBase.Item(Me.dtBIL_006.VarD14Column), value, Me.dtBIL_006.VarD14Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Visual Basic allows property overloads that differ by parameter list. VarD14 with no
        ''' argument reads with False, and VarD14(True) reads with the flag set.
        ''' </summary>
        Public ReadOnly Property VarD14(ByVal bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_006.VarD14Column), Me.dtBIL_006.VarD14Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' EntroD14, OltreD14 and Oltre5D14 repeat the VarD14 shape, each against bridator own column. A
        ''' copy-paste slip leaves a property reading or writing a neighbour's column without any
        ''' compile error.
        ''' </summary>
        Public Property EntroD14() As Int64
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_006.EntroD14Column), Me.dtBIL_006.EntroD14Column.ColumnName, False)
            End Get
            Set(value As Int64)
                MyBase.SetField(MyBase.Item(Me.dtBIL_006.EntroD14Column), value, Me.dtBIL_006.EntroD14Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property EntroD14(ByVal bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_006.EntroD14Column), Me.dtBIL_006.EntroD14Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property OltreD14() As Int64
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_006.OltreD14Column), Me.dtBIL_006.OltreD14Column.ColumnName, False)
            End Get
            Set(value As Int64)
                MyBase.SetField(MyBase.Item(Me.dtBIL_006.OltreD14Column), value, Me.dtBIL_006.OltreD14Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property OltreD14(ByVal bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_006.OltreD14Column), Me.dtBIL_006.OltreD14Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Oltre5D14() As Int64
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_006.Oltre5D14Column), Me.dtBIL_006.Oltre5D14Column.ColumnName, False)
            End Get
            Set(value As Int64)
                MyBase.SetField(MyBase.Item(Me.dtBIL_006.Oltre5D14Column), value, Me.dtBIL_006.Oltre5D14Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Oltre5D14(ByVal bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_006.Oltre5D14Column), Me.dtBIL_006.Oltre5D14Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Unlike D14, D has both a writable property and a flagged read. The D group mirrors the
        ''' D14 group column for column.
        ''' </summary>
        Public Property D() As Int64
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_006.DColumn), Me.dtBIL_006.DColumn.ColumnName, False)
            End Get
            Set(value As Int64)
                MyBase.SetField(MyBase.Item(Me.dtBIL_006.DColumn), value, Me.dtBIL_006.DColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property D(ByVal bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_006.DColumn), Me.dtBIL_006.DColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' VarD is stored in bridator own column. Setting it does not change D, and setting D does not
        ''' change it, in this row.
        ''' </summary>
        Public Property VarD() As Int64
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_006.VarDColumn), Me.dtBIL_006.VarDColumn.ColumnName, False)
            End Get
            Set(value As Int64)
                MyBase.SetField(MyBase.Item(Me.dtBIL_006.VarDColumn), value, Me.dtBIL_006.VarDColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property VarD(ByVal bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_006.VarDColumn), Me.dtBIL_006.VarDColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property EntroD() As Int64
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_006.EntroDColumn), Me.dtBIL_006.EntroDColumn.ColumnName, False)
            End Get
            Set(value As Int64)
                MyBase.SetField(MyBase.Item(Me.dtBIL_006.EntroDColumn), value, Me.dtBIL_006.EntroDColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property EntroD(ByVal bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_006.EntroDColumn), Me.dtBIL_006.EntroDColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property OltreD() As Int64
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_006.OltreDColumn), Me.dtBIL_006.OltreDColumn.ColumnName, False)
            End Get
            Set(value As Int64)
                MyBase.SetField(MyBase.Item(Me.dtBIL_006.OltreDColumn), value, Me.dtBIL_006.OltreDColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property OltreD(ByVal bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_006.OltreDColumn), Me.dtBIL_006.OltreDColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Oltre5D() As Int64
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_006.Oltre5DColumn), Me.dtBIL_006.Oltre5DColumn.ColumnName, False)
            End Get
            Set(value As Int64)
                MyBase.SetField(MyBase.Item(Me.dtBIL_006.Oltre5DColumn), value, Me.dtBIL_006.Oltre5DColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Oltre5D(ByVal bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_006.Oltre5DColumn), Me.dtBIL_006.Oltre5DColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Text fields go through GetFieldString, take no sign flag and so have no overload. Only
        ''' the parameterless read-write form exists.
        ''' </summary>
        Public Property CommentoVarD() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dtBIL_006.CommentoVarDColumn), Me.dtBIL_006.CommentoVarDColumn.ColumnName)
            End Get
            Set(value As String)
                MyBase.SetField(MyBase.Item(Me.dtBIL_006.CommentoVarDColumn), value, Me.dtBIL_006.CommentoVarDColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Same text pattern as CommentoVarD. The value is read and written as a String with no
        ''' conversion in this class.
        ''' </summary>
        Public Property IntroDAreaGeo() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dtBIL_006.IntroDAreaGeoColumn), Me.dtBIL_006.IntroDAreaGeoColumn.ColumnName)
            End Get
            Set(value As String)
                MyBase.SetField(MyBase.Item(Me.dtBIL_006.IntroDAreaGeoColumn), value, Me.dtBIL_006.IntroDAreaGeoColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' The Q_ amounts follow the same two-form pattern as the D fields: a read-write property
        ''' that reads with the flag False, plus a ReadOnly flagged read.
        ''' </summary>
        Public Property Q_D1() As Int64
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_006.Q_D1Column), Me.dtBIL_006.Q_D1Column.ColumnName, False)
            End Get
            Set(value As Int64)
                MyBase.SetField(MyBase.Item(Me.dtBIL_006.Q_D1Column), value, Me.dtBIL_006.Q_D1Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Q_D1(ByVal bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_006.Q_D1Column), Me.dtBIL_006.Q_D1Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Q_D2() As Int64
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_006.Q_D2Column), Me.dtBIL_006.Q_D2Column.ColumnName, False)
            End Get
            Set(value As Int64)
                MyBase.SetField(MyBase.Item(Me.dtBIL_006.Q_D2Column), value, Me.dtBIL_006.Q_D2Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Q_D2(ByVal bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_006.Q_D2Column), Me.dtBIL_006.Q_D2Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Q_D3Geo keeps the numbered sequence despite bridator different suffix. It is an Int64 amount
        ''' with the same two-form pattern, not a text field like IntroDAreaGeo.
        ''' </summary>
        Public Property Q_D3Geo() As Int64
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_006.Q_D3GeoColumn), Me.dtBIL_006.Q_D3GeoColumn.ColumnName, False)
            End Get
            Set(value As Int64)
                MyBase.SetField(MyBase.Item(Me.dtBIL_006.Q_D3GeoColumn), value, Me.dtBIL_006.Q_D3GeoColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Q_D3Geo(ByVal bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_006.Q_D3GeoColumn), Me.dtBIL_006.Q_D3GeoColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Q_D4() As Int64
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_006.Q_D4Column), Me.dtBIL_006.Q_D4Column.ColumnName, False)
            End Get
            Set(value As Int64)
                MyBase.SetField(MyBase.Item(Me.dtBIL_006.Q_D4Column), value, Me.dtBIL_006.Q_D4Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Q_D4(ByVal bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_006.Q_D4Column), Me.dtBIL_006.Q_D4Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Q_D5() As Int64
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_006.Q_D5Column), Me.dtBIL_006.Q_D5Column.ColumnName, False)
            End Get
            Set(value As Int64)
                MyBase.SetField(MyBase.Item(Me.dtBIL_006.Q_D5Column), value, Me.dtBIL_006.Q_D5Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Q_D5(ByVal bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_006.Q_D5Column), Me.dtBIL_006.Q_D5Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Q_D6() As Int64
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_006.Q_D6Column), Me.dtBIL_006.Q_D6Column.ColumnName, False)
            End Get
            Set(value As Int64)
                MyBase.SetField(MyBase.Item(Me.dtBIL_006.Q_D6Column), value, Me.dtBIL_006.Q_D6Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Q_D6(ByVal bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_006.Q_D6Column), Me.dtBIL_006.Q_D6Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Q_D7() As Int64
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_006.Q_D7Column), Me.dtBIL_006.Q_D7Column.ColumnName, False)
            End Get
            Set(value As Int64)
                MyBase.SetField(MyBase.Item(Me.dtBIL_006.Q_D7Column), value, Me.dtBIL_006.Q_D7Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Q_D7(ByVal bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_006.Q_D7Column), Me.dtBIL_006.Q_D7Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Q_D8() As Int64
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_006.Q_D8Column), Me.dtBIL_006.Q_D8Column.ColumnName, False)
            End Get
            Set(value As Int64)
                MyBase.SetField(MyBase.Item(Me.dtBIL_006.Q_D8Column), value, Me.dtBIL_006.Q_D8Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Q_D8(ByVal bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_006.Q_D8Column), Me.dtBIL_006.Q_D8Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Q_D9() As Int64
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_006.Q_D9Column), Me.dtBIL_006.Q_D9Column.ColumnName, False)
            End Get
            Set(value As Int64)
                MyBase.SetField(MyBase.Item(Me.dtBIL_006.Q_D9Column), value, Me.dtBIL_006.Q_D9Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Q_D9(ByVal bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_006.Q_D9Column), Me.dtBIL_006.Q_D9Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Q_D10() As Int64
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_006.Q_D10Column), Me.dtBIL_006.Q_D10Column.ColumnName, False)
            End Get
            Set(value As Int64)
                MyBase.SetField(MyBase.Item(Me.dtBIL_006.Q_D10Column), value, Me.dtBIL_006.Q_D10Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Q_D10(ByVal bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_006.Q_D10Column), Me.dtBIL_006.Q_D10Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Q_D11() As Int64
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_006.Q_D11Column), Me.dtBIL_006.Q_D11Column.ColumnName, False)
            End Get
            Set(value As Int64)
                MyBase.SetField(MyBase.Item(Me.dtBIL_006.Q_D11Column), value, Me.dtBIL_006.Q_D11Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Q_D11(ByVal bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_006.Q_D11Column), Me.dtBIL_006.Q_D11Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Q_D11b reads and writes Q_D11bColumn, a different column from Q_D11's. Writing either
        ''' one leaves the other unchanged.
        ''' </summary>
        Public Property Q_D11b() As Int64
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_006.Q_D11bColumn), Me.dtBIL_006.Q_D11bColumn.ColumnName, False)
            End Get
            Set(value As Int64)
                MyBase.SetField(MyBase.Item(Me.dtBIL_006.Q_D11bColumn), value, Me.dtBIL_006.Q_D11bColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Q_D11b(ByVal bolNegative As Boolean) As Int64
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_006.Q_D11bColumn), Me.dtBIL_006.Q_D11bColumn.ColumnName, bolNegative)
            End Get
        End Property
    End Class

End Class

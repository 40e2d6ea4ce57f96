Partial Public Class dsTraBIL_Dichiarazione
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Partial Public Class _BIL_088Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase


        ''' <summary>
        ''' Each property reads and writes exactly one column. All four references (the two column
        ''' lookups and the two ColumnName arguments) must name the same column. If one is left
        ''' pointing at a neighbour, the getter and setter act on different fields.
        ''' </summary>
        Public Property ErroC_N06() As Short
            Get
                ' Indexing the row by a DataColumn object avoids a lookup by name. ADO.NET throws
                ' if the column belongs to another table or if the row has been deleted. Turning
                ' the stored object into a Short is left to GetFieldShort.
                Return GetFieldShort(Me(dtBIL_088.ErroC_N06Column), dtBIL_088.ErroC_N06Column.ColumnName)
            End Get
            Set(ByVal value As Short)
                ' The column and bridator name travel together here, so both arguments must come from
                ' the same column property.
                SetField(Me(dtBIL_088.ErroC_N06Column), value, dtBIL_088.ErroC_N06Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Declaration order does not follow the numeric suffix. N05 comes after N06, and N85 and
        ''' N90 sit among lower numbers further down. Look a field up by bridator name, not by bridator
        ''' position.
        ''' </summary>
        Public Property ErroC_N05() As Short
            Get
                Return GetFieldShort(Me(dtBIL_088.ErroC_N05Column), dtBIL_088.ErroC_N05Column.ColumnName)
            End Get
            Set(ByVal value As Short)
                ' The setter takes a Short, so an error code outside -32768 to 32767 has to be
                ' narrowed or rejected by the caller before it reaches this row.
                SetField(Me(dtBIL_088.ErroC_N05Column), value, dtBIL_088.ErroC_N05Column.ColumnName)
            End Set
        End Property

        Public Property ErroC_N07() As Short
            Get
                Return GetFieldShort(Me(dtBIL_088.ErroC_N07Column), dtBIL_088.ErroC_N07Column.ColumnName)
            End Get
            Set(ByVal value As Short)
                SetField(Me(dtBIL_088.ErroC_N07Column), value, dtBIL_088.ErroC_N07Column.ColumnName)
            End Set
        End Property

        Public Property ErroC_N08() As Short
            Get
                Return GetFieldShort(Me(dtBIL_088.ErroC_N08Column), dtBIL_088.ErroC_N08Column.ColumnName)
            End Get
            Set(ByVal value As Short)
                SetField(Me(dtBIL_088.ErroC_N08Column), value, dtBIL_088.ErroC_N08Column.ColumnName)
            End Set
        End Property

        Public Property ErroC_N09() As Short
            Get
                Return GetFieldShort(Me(dtBIL_088.ErroC_N09Column), dtBIL_088.ErroC_N09Column.ColumnName)
            End Get
            Set(ByVal value As Short)
                SetField(Me(dtBIL_088.ErroC_N09Column), value, dtBIL_088.ErroC_N09Column.ColumnName)
            End Set
        End Property

        Public Property ErroC_N10() As Short
            Get
                Return GetFieldShort(Me(dtBIL_088.ErroC_N10Column), dtBIL_088.ErroC_N10Column.ColumnName)
            End Get
            Set(ByVal value As Short)
                SetField(Me(dtBIL_088.ErroC_N10Column), value, dtBIL_088.ErroC_N10Column.ColumnName)
            End Set
        End Property

        Public Property ErroC_N11() As Short
            Get
                Return GetFieldShort(Me(dtBIL_088.ErroC_N11Column), dtBIL_088.ErroC_N11Column.ColumnName)
            End Get
            Set(ByVal value As Short)
                SetField(Me(dtBIL_088.ErroC_N11Column), value, dtBIL_088.ErroC_N11Column.ColumnName)
            End Set
        End Property

        Public Property ErroC_N12() As Short
            Get
                Return GetFieldShort(Me(dtBIL_088.ErroC_N12Column), dtBIL_088.ErroC_N12Column.ColumnName)
            End Get
            Set(ByVal value As Short)
                SetField(Me(dtBIL_088.ErroC_N12Column), value, dtBIL_088.ErroC_N12Column.ColumnName)
            End Set
        End Property

        Public Property ErroC_N13() As Short
            Get
                Return GetFieldShort(Me(dtBIL_088.ErroC_N13Column), dtBIL_088.ErroC_N13Column.ColumnName)
            End Get
            Set(ByVal value As Short)
                SetField(Me(dtBIL_088.ErroC_N13Column), value, dtBIL_088.ErroC_N13Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' The suffixes are not consecutive: after N13 comes N16, then N18. A property name cannot
        ''' be derived by counting from bridator neighbours.
        ''' </summary>
        Public Property ErroC_N16() As Short
            Get
                Return GetFieldShort(Me(dtBIL_088.ErroC_N16Column), dtBIL_088.ErroC_N16Column.ColumnName)
            End Get
            Set(ByVal value As Short)
                SetField(Me(dtBIL_088.ErroC_N16Column), value, dtBIL_088.ErroC_N16Column.ColumnName)
            End Set
        End Property

        Public Property ErroC_N18() As Short
            Get
                Return GetFieldShort(Me(dtBIL_088.ErroC_N18Column), dtBIL_088.ErroC_N18Column.ColumnName)
            End Get
            Set(ByVal value As Short)
                SetField(Me(dtBIL_088.ErroC_N18Column), value, dtBIL_088.ErroC_N18Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' N85 is placed between N18 and N20, not with the higher numbers.
        ''' </summary>
        Public Property ErroC_N85() As Short
            Get
                Return GetFieldShort(Me(dtBIL_088.ErroC_N85Column), dtBIL_088.ErroC_N85Column.ColumnName)
            End Get
            Set(ByVal value As Short)
                SetField(Me(dtBIL_088.ErroC_N85Column), value, dtBIL_088.ErroC_N85Column.ColumnName)
            End Set
        End Property

        Public Property ErroC_N20() As Short
            Get
                Return GetFieldShort(Me(dtBIL_088.ErroC_N20Column), dtBIL_088.ErroC_N20Column.ColumnName)
            End Get
            Set(ByVal value As Short)
                SetField(Me(dtBIL_088.ErroC_N20Column), value, dtBIL_088.ErroC_N20Column.ColumnName)
            End Set
        End Property

        Public Property ErroC_N21() As Short
            Get
                Return GetFieldShort(Me(dtBIL_088.ErroC_N21Column), dtBIL_088.ErroC_N21Column.ColumnName)
            End Get
            Set(ByVal value As Short)
                SetField(Me(dtBIL_088.ErroC_N21Column), value, dtBIL_088.ErroC_N21Column.ColumnName)
            End Set
        End Property

        Public Property ErroC_N22() As Short
            Get
                Return GetFieldShort(Me(dtBIL_088.ErroC_N22Column), dtBIL_088.ErroC_N22Column.ColumnName)
            End Get
            Set(ByVal value As Short)
                SetField(Me(dtBIL_088.ErroC_N22Column), value, dtBIL_088.ErroC_N22Column.ColumnName)
            End Set
        End Property

        Public Property ErroC_N23() As Short
            Get
                Return GetFieldShort(Me(dtBIL_088.ErroC_N23Column), dtBIL_088.ErroC_N23Column.ColumnName)
            End Get
            Set(ByVal value As Short)
                SetField(Me(dtBIL_088.ErroC_N23Column), value, dtBIL_088.ErroC_N23Column.ColumnName)
            End Set
        End Property

        Public Property ErroC_N25() As Short
            Get
                Return GetFieldShort(Me(dtBIL_088.ErroC_N25Column), dtBIL_088.ErroC_N25Column.ColumnName)
            End Get
            Set(ByVal value As Short)
                SetField(Me(dtBIL_088.ErroC_N25Column), value, dtBIL_088.ErroC_N25Column.ColumnName)
            End Set
        End Property

        Public Property ErroC_N26() As Short
            Get
                Return GetFieldShort(Me(dtBIL_088.ErroC_N26Column), dtBIL_088.ErroC_N26Column.ColumnName)
            End Get
            Set(ByVal value As Short)
                SetField(Me(dtBIL_088.ErroC_N26Column), value, dtBIL_088.ErroC_N26Column.ColumnName)
            End Set
        End Property

        Public Property ErroC_N27() As Short
            Get
                Return GetFieldShort(Me(dtBIL_088.ErroC_N27Column), dtBIL_088.ErroC_N27Column.ColumnName)
            End Get
            Set(ByVal value As Short)
                SetField(Me(dtBIL_088.ErroC_N27Column), value, dtBIL_088.ErroC_N27Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' N90 is likewise placed out of order, between N27 and N28.
        ''' </summary>
        Public Property ErroC_N90() As Short
            Get
                Return GetFieldShort(Me(dtBIL_088.ErroC_N90Column), dtBIL_088.ErroC_N90Column.ColumnName)
            End Get
            Set(ByVal value As Short)
                SetField(Me(dtBIL_088.ErroC_N90Column), value, dtBIL_088.ErroC_N90Column.ColumnName)
            End Set
        End Property

        Public Property ErroC_N28() As Short
            Get
                Return GetFieldShort(Me(dtBIL_088.ErroC_N28Column), dtBIL_088.ErroC_N28Column.ColumnName)
            End Get
            Set(ByVal value As Short)
                SetField(Me(dtBIL_088.ErroC_N28Column), value, dtBIL_088.ErroC_N28Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' After N28 the sequence jumps to N30, and after N32 it jumps to N37. A field expected in
        ''' those ranges has to be checked by name.
        ''' </summary>
        Public Property ErroC_N30() As Short
            Get
                Return GetFieldShort(Me(dtBIL_088.ErroC_N30Column), dtBIL_088.ErroC_N30Column.ColumnName)
            End Get
            Set(ByVal value As Short)
                SetField(Me(dtBIL_088.ErroC_N30Column), value, dtBIL_088.ErroC_N30Column.ColumnName)
            End Set
        End Property

        Public Property ErroC_N31() As Short
            Get
                Return GetFieldShort(Me(dtBIL_088.ErroC_N31Column), dtBIL_088.ErroC_N31Column.ColumnName)
            End Get
            Set(ByVal value As Short)
                SetField(Me(dtBIL_088.ErroC_N31Column), value, dtBIL_088.ErroC_N31Column.ColumnName)
            End Set
        End Property

        Public Property ErroC_N32() As Short
            Get
                Return GetFieldShort(Me(dtBIL_088.ErroC_N32Column), dtBIL_088.ErroC_N32Column.ColumnName)
            End Get
            Set(ByVal value As Short)
                SetField(Me(dtBIL_088.ErroC_N32Column), value, dtBIL_088.ErroC_N32Column.ColumnName)
            End Set
        End Property

        Public Property ErroC_N37() As Short
            Get
                Return GetFieldShort(Me(dtBIL_088.ErroC_N37Column), dtBIL_088.ErroC_N37Column.ColumnName)
            End Get
            Set(ByVal value As Short)
                SetField(Me(dtBIL_088.ErroC_N37Column), value, dtBIL_088.ErroC_N37Column.ColumnName)
            End Set
        End Property

        Public Property ErroC_N38() As Short
            Get
                Return GetFieldShort(Me(dtBIL_088.ErroC_N38Column), dtBIL_088.ErroC_N38Column.ColumnName)
            End Get
            Set(ByVal value As Short)
                SetField(Me(dtBIL_088.ErroC_N38Column), value, dtBIL_088.ErroC_N38Column.ColumnName)
            End Set
        End Property

        Public Property ErroC_N39() As Short
            Get
                Return GetFieldShort(Me(dtBIL_088.ErroC_N39Column), dtBIL_088.ErroC_N39Column.ColumnName)
            End Get
            Set(ByVal value As Short)
                SetField(Me(dtBIL_088.ErroC_N39Column), value, dtBIL_088.ErroC_N39Column.ColumnName)
            End Set
        End Property

        Public Property ErroC_N40() As Short
            Get
                Return GetFieldShort(Me(dtBIL_088.ErroC_N40Column), dtBIL_088.ErroC_N40Column.ColumnName)
            End Get
            Set(ByVal value As Short)
                SetField(Me(dtBIL_088.ErroC_N40Column), value, dtBIL_088.ErroC_N40Column.ColumnName)
            End Set
        End Property

        Public Property ErroC_N41() As Short
            Get
                Return GetFieldShort(Me(dtBIL_088.ErroC_N41Column), dtBIL_088.ErroC_N41Column.ColumnName)
            End Get
            Set(ByVal value As Short)
                SetField(Me(dtBIL_088.ErroC_N41Column), value, dtBIL_088.ErroC_N41Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' From here on the suffixes run 45, 46, 47, then 50 to 53. The accessors are uniform, so a
        ''' new one is added by copying this shape and changing only the column references.
        ''' </summary>
        Public Property ErroC_N45() As Short
            Get
                Return GetFieldShort(Me(dtBIL_088.ErroC_N45Column), dtBIL_088.ErroC_N45Column.ColumnName)
            End Get
            Set(ByVal value As Short)
                SetField(Me(dtBIL_088.ErroC_N45Column), value, dtBIL_088.ErroC_N45Column.ColumnName)
            End Set
        End Property

        Public Property ErroC_N46() As Short
            Get
                Return GetFieldShort(Me(dtBIL_088.ErroC_N46Column), dtBIL_088.ErroC_N46Column.ColumnName)
            End Get
            Set(ByVal value As Short)
                SetField(Me(dtBIL_088.ErroC_N46Column), value, dtBIL_088.ErroC_N46Column.ColumnName)
            End Set
        End Property

        Public Property ErroC_N47() As Short
            Get
                Return GetFieldShort(Me(dtBIL_088.ErroC_N47Column), dtBIL_088.ErroC_N47Column.ColumnName)
            End Get
            Set(ByVal value As Short)
                SetField(Me(dtBIL_088.ErroC_N47Column), value, dtBIL_088.ErroC_N47Column.ColumnName)
            End Set
        End Property

        Public Property ErroC_N50() As Short
            Get
                Return GetFieldShort(Me(dtBIL_088.ErroC_N50Column), dtBIL_088.ErroC_N50Column.ColumnName)
            End Get
            Set(ByVal value As Short)
                SetField(Me(dtBIL_088.ErroC_N50Column), value, dtBIL_088.ErroC_N50Column.ColumnName)
            End Set
        End Property

        Public Property ErroC_N51() As Short
            Get
                Return GetFieldShort(Me(dtBIL_088.ErroC_N51Column), dtBIL_088.ErroC_N51Column.ColumnName)
            End Get
            Set(ByVal value As Short)
                SetField(Me(dtBIL_088.ErroC_N51Column), value, dtBIL_088.ErroC_N51Column.ColumnName)
            End Set
        End Property

        Public Property ErroC_N52() As Short
            Get
                Return GetFieldShort(Me(dtBIL_088.ErroC_N52Column), dtBIL_088.ErroC_N52Column.ColumnName)
            End Get
            Set(ByVal value As Short)
                SetField(Me(dtBIL_088.ErroC_N52Column), value, dtBIL_088.ErroC_N52Column.ColumnName)
            End Set
        End Property

        Public Property ErroC_N53() As Short
            Get
                Return GetFieldShort(Me(dtBIL_088.ErroC_N53Column), dtBIL_088.ErroC_N53Column.ColumnName)
            End Get
            Set(ByVal value As Short)
                SetField(Me(dtBIL_088.ErroC_N53Column), value, dtBIL_088.ErroC_N53Column.ColumnName)
            End Set
        End Property

    End Class

End Class

Partial Public Class dsTraBIL_Dichiarazione
   Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Partial Public Class _BIL_088Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase

        ''' <summary>
        ''' Every error-code accessor follows one pattern: the cell value and the column name handed
        ''' to the base helper must come from the same column object. If a copied accessor mixed
        ''' them, for example ErroC_N61Column for the value and ErroC_N54Column for the name, it
        ''' would read one column and report another.
        ''' </summary>
        Public Property ErroC_N54() As Short
            Get
                ' Me(column) reads the current version of the cell. On a row in the Deleted state
                ' the DataRow indexer throws, so this getter cannot be used on deleted rows.
                Return Me.GetFieldShort(Me(dtBIL_088.ErroC_N54Column), dtBIL_088.ErroC_N54Column.ColumnName)
            End Get
            Set(ByVal value As Short)
                ' The current cell is read before the new value is passed on, so setting also
                ' throws on a deleted row, before SetField runs. The value is a Short, which only
                ' holds -32768 through 32767.
                Me.SetField(Me(dtBIL_088.ErroC_N54Column), value, dtBIL_088.ErroC_N54Column.ColumnName)
            End Set
        End Property
        Public Property ErroC_N61() As Short
            Get
                Return Me.GetFieldShort(Me(dtBIL_088.ErroC_N61Column), dtBIL_088.ErroC_N61Column.ColumnName)
            End Get
            Set(ByVal value As Short)
                ' The setter must name the same column as the getter above it. If the two differ,
                ' a value written through one property reads back through a different one.
                Me.SetField(Me(dtBIL_088.ErroC_N61Column), value, dtBIL_088.ErroC_N61Column.ColumnName)
            End Set
        End Property
        Public Property ErroC_N62() As Short
            Get
                Return Me.GetFieldShort(Me(dtBIL_088.ErroC_N62Column), dtBIL_088.ErroC_N62Column.ColumnName)
            End Get
            Set(ByVal value As Short)
                Me.SetField(Me(dtBIL_088.ErroC_N62Column), value, dtBIL_088.ErroC_N62Column.ColumnName)
            End Set
        End Property
        Public Property ErroC_N63() As Short
            Get
                Return Me.GetFieldShort(Me(dtBIL_088.ErroC_N63Column), dtBIL_088.ErroC_N63Column.ColumnName)
            End Get
            Set(ByVal value As Short)
                Me.SetField(Me(dtBIL_088.ErroC_N63Column), value, dtBIL_088.ErroC_N63Column.ColumnName)
            End Set
        End Property
        Public Property ErroC_N73() As Short
            Get
                Return Me.GetFieldShort(Me(dtBIL_088.ErroC_N73Column), dtBIL_088.ErroC_N73Column.ColumnName)
            End Get
            Set(ByVal value As Short)
                Me.SetField(Me(dtBIL_088.ErroC_N73Column), value, dtBIL_088.ErroC_N73Column.ColumnName)
            End Set
        End Property
        Public Property ErroC_N84() As Short
            Get
                Return Me.GetFieldShort(Me(dtBIL_088.ErroC_N84Column), dtBIL_088.ErroC_N84Column.ColumnName)
            End Get
            Set(ByVal value As Short)
                Me.SetField(Me(dtBIL_088.ErroC_N84Column), value, dtBIL_088.ErroC_N84Column.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Lookup goes through the column object, not a position, so the order of these properties
        ''' has no effect on which cell is touched. N84 ahead of N74 and N68 after N75 are harmless.
        ''' </summary>
        Public Property ErroC_N74() As Short
            Get
                Return Me.GetFieldShort(Me(dtBIL_088.ErroC_N74Column), dtBIL_088.ErroC_N74Column.ColumnName)
            End Get
            Set(ByVal value As Short)
                Me.SetField(Me(dtBIL_088.ErroC_N74Column), value, dtBIL_088.ErroC_N74Column.ColumnName)
            End Set
        End Property
        Public Property ErroC_N75() As Short
            Get
                Return Me.GetFieldShort(Me(dtBIL_088.ErroC_N75Column), dtBIL_088.ErroC_N75Column.ColumnName)
            End Get
            Set(ByVal value As Short)
                Me.SetField(Me(dtBIL_088.ErroC_N75Column), value, dtBIL_088.ErroC_N75Column.ColumnName)
            End Set
        End Property
        Public Property ErroC_N68() As Short
            Get
                Return Me.GetFieldShort(Me(dtBIL_088.ErroC_N68Column), dtBIL_088.ErroC_N68Column.ColumnName)
            End Get
            Set(ByVal value As Short)
                Me.SetField(Me(dtBIL_088.ErroC_N68Column), value, dtBIL_088.ErroC_N68Column.ColumnName)
            End Set
        End Property
        Public Property ErroC_N81() As Short
            Get
                Return Me.GetFieldShort(Me(dtBIL_088.ErroC_N81Column), dtBIL_088.ErroC_N81Column.ColumnName)
            End Get
            Set(ByVal value As Short)
                Me.SetField(Me(dtBIL_088.ErroC_N81Column), value, dtBIL_088.ErroC_N81Column.ColumnName)
            End Set
        End Property
        Public Property ErroC_N82() As Short
            Get
                Return Me.GetFieldShort(Me(dtBIL_088.ErroC_N82Column), dtBIL_088.ErroC_N82Column.ColumnName)
            End Get
            Set(ByVal value As Short)
                Me.SetField(Me(dtBIL_088.ErroC_N82Column), value, dtBIL_088.ErroC_N82Column.ColumnName)
            End Set
        End Property
        Public Property ErroC_N87() As Short
            Get
                Return Me.GetFieldShort(Me(dtBIL_088.ErroC_N87Column), dtBIL_088.ErroC_N87Column.ColumnName)
            End Get
            Set(ByVal value As Short)
                Me.SetField(Me(dtBIL_088.ErroC_N87Column), value, dtBIL_088.ErroC_N87Column.ColumnName)
            End Set
        End Property
        Public Property ErroC_N88() As Short
            Get
                Return Me.GetFieldShort(Me(dtBIL_088.ErroC_N88Column), dtBIL_088.ErroC_N88Column.ColumnName)
            End Get
            Set(ByVal value As Short)
                Me.SetField(Me(dtBIL_088.ErroC_N88Column), value, dtBIL_088.ErroC_N88Column.ColumnName)
            End Set
        End Property
        Public Property ErroC_N89() As Short
            Get
                Return Me.GetFieldShort(Me(dtBIL_088.ErroC_N89Column), dtBIL_088.ErroC_N89Column.ColumnName)
            End Get
            Set(ByVal value As Short)
                Me.SetField(Me(dtBIL_088.ErroC_N89Column), value, dtBIL_088.ErroC_N89Column.ColumnName)
            End Set
        End Property
        Public Property ErroC_N91() As Short
            Get
                Return Me.GetFieldShort(Me(dtBIL_088.ErroC_N91Column), dtBIL_088.ErroC_N91Column.ColumnName)
            End Get
            Set(ByVal value As Short)
                Me.SetField(Me(dtBIL_088.ErroC_N91Column), value, dtBIL_088.ErroC_N91Column.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' N59 and N60 sit after N91. Moving or sorting these accessors is safe for the same
        ''' reason: each one is tied to bridator column by object, not by place.
        ''' </summary>
        Public Property ErroC_N59() As Short
            Get
                Return Me.GetFieldShort(Me(dtBIL_088.ErroC_N59Column), dtBIL_088.ErroC_N59Column.ColumnName)
            End Get
            Set(ByVal value As Short)
                Me.SetField(Me(dtBIL_088.ErroC_N59Column), value, dtBIL_088.ErroC_N59Column.ColumnName)
            End Set
        End Property
        Public Property ErroC_N60() As Short
            Get
                Return Me.GetFieldShort(Me(dtBIL_088.ErroC_N60Column), dtBIL_088.ErroC_N60Column.ColumnName)
            End Get
            Set(ByVal value As Short)
                Me.SetField(Me(dtBIL_088.ErroC_N60Column), value, dtBIL_088.ErroC_N60Column.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' From here on, the accessors carry String values through GetFieldString and SetField, and
        ''' the same column pairing rule applies.
        ''' </summary>
        Public Property BilC_N03() As String
            Get
                ' As with the Short getters, the cell is read through Me(column), so the table
                ' field must be set and the row must not be deleted.
                Return Me.GetFieldString(Me(dtBIL_088.BilC_N03Column), dtBIL_088.BilC_N03Column.ColumnName)
            End Get
            Set(ByVal value As String)
                ' All three column references in this property, the value lookup and the name in
                ' both getter and setter, point at BilC_N03Column. A new text accessor copied from
                ' this one has to change every one of them.
                Me.SetField(Me(dtBIL_088.BilC_N03Column), value, dtBIL_088.BilC_N03Column.ColumnName)
            End Set
        End Property
        Public Property BilC_N06() As String
            Get
                Return Me.GetFieldString(Me(dtBIL_088.BilC_N06Column), dtBIL_088.BilC_N06Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(dtBIL_088.BilC_N06Column), value, dtBIL_088.BilC_N06Column.ColumnName)
            End Set
        End Property
        Public Property BilC_N08() As String
            Get
                Return Me.GetFieldString(Me(dtBIL_088.BilC_N08Column), dtBIL_088.BilC_N08Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(dtBIL_088.BilC_N08Column), value, dtBIL_088.BilC_N08Column.ColumnName)
            End Set
        End Property
        Public Property BilC_N12() As String
            Get
                Return Me.GetFieldString(Me(dtBIL_088.BilC_N12Column), dtBIL_088.BilC_N12Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(dtBIL_088.BilC_N12Column), value, dtBIL_088.BilC_N12Column.ColumnName)
            End Set
        End Property
        Public Property BilC_N13() As String
            Get
                Return Me.GetFieldString(Me(dtBIL_088.BilC_N13Column), dtBIL_088.BilC_N13Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(dtBIL_088.BilC_N13Column), value, dtBIL_088.BilC_N13Column.ColumnName)
            End Set
        End Property
        Public Property BilC_N16() As String
            Get
                Return Me.GetFieldString(Me(dtBIL_088.BilC_N16Column), dtBIL_088.BilC_N16Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(dtBIL_088.BilC_N16Column), value, dtBIL_088.BilC_N16Column.ColumnName)
            End Set
        End Property
        Public Property BilC_N20() As String
            Get
                Return Me.GetFieldString(Me(dtBIL_088.BilC_N20Column), dtBIL_088.BilC_N20Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(dtBIL_088.BilC_N20Column), value, dtBIL_088.BilC_N20Column.ColumnName)
            End Set
        End Property
        Public Property BilC_N22() As String
            Get
                Return Me.GetFieldString(Me(dtBIL_088.BilC_N22Column), dtBIL_088.BilC_N22Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(dtBIL_088.BilC_N22Column), value, dtBIL_088.BilC_N22Column.ColumnName)
            End Set
        End Property
        Public Property BilC_N23() As String
            Get
                Return Me.GetFieldString(Me(dtBIL_088.BilC_N23Column), dtBIL_088.BilC_N23Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(dtBIL_088.BilC_N23Column), value, dtBIL_088.BilC_N23Column.ColumnName)
            End Set
        End Property
        Public Property BilC_N26() As String
            Get
                Return Me.GetFieldString(Me(dtBIL_088.BilC_N26Column), dtBIL_088.BilC_N26Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(dtBIL_088.BilC_N26Column), value, dtBIL_088.BilC_N26Column.ColumnName)
            End Set
        End Property
        Public Property BilC_N27() As String
            Get
                Return Me.GetFieldString(Me(dtBIL_088.BilC_N27Column), dtBIL_088.BilC_N27Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(dtBIL_088.BilC_N27Column), value, dtBIL_088.BilC_N27Column.ColumnName)
            End Set
        End Property
        Public Property BilC_N28() As String
            Get
                Return Me.GetFieldString(Me(dtBIL_088.BilC_N28Column), dtBIL_088.BilC_N28Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(dtBIL_088.BilC_N28Column), value, dtBIL_088.BilC_N28Column.ColumnName)
            End Set
        End Property
        Public Property BilC_N37() As String
            Get
                Return Me.GetFieldString(Me(dtBIL_088.BilC_N37Column), dtBIL_088.BilC_N37Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(dtBIL_088.BilC_N37Column), value, dtBIL_088.BilC_N37Column.ColumnName)
            End Set
        End Property
        Public Property BilC_N38() As String
            Get
                Return Me.GetFieldString(Me(dtBIL_088.BilC_N38Column), dtBIL_088.BilC_N38Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(dtBIL_088.BilC_N38Column), value, dtBIL_088.BilC_N38Column.ColumnName)
            End Set
        End Property
        Public Property BilC_N40() As String
            Get
                Return Me.GetFieldString(Me(dtBIL_088.BilC_N40Column), dtBIL_088.BilC_N40Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(dtBIL_088.BilC_N40Column), value, dtBIL_088.BilC_N40Column.ColumnName)
            End Set
        End Property
        Public Property BilC_N41() As String
            Get
                Return Me.GetFieldString(Me(dtBIL_088.BilC_N41Column), dtBIL_088.BilC_N41Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(dtBIL_088.BilC_N41Column), value, dtBIL_088.BilC_N41Column.ColumnName)
            End Set
        End Property
        Public Property BilC_N46() As String
            Get
                Return Me.GetFieldString(Me(dtBIL_088.BilC_N46Column), dtBIL_088.BilC_N46Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(dtBIL_088.BilC_N46Column), value, dtBIL_088.BilC_N46Column.ColumnName)
            End Set
        End Property
        Public Property BilC_N52() As String
            Get
                Return Me.GetFieldString(Me(dtBIL_088.BilC_N52Column), dtBIL_088.BilC_N52Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(dtBIL_088.BilC_N52Column), value, dtBIL_088.BilC_N52Column.ColumnName)
            End Set
        End Property
        Public Property BilC_N53() As String
            Get
                Return Me.GetFieldString(Me(dtBIL_088.BilC_N53Column), dtBIL_088.BilC_N53Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(dtBIL_088.BilC_N53Column), value, dtBIL_088.BilC_N53Column.ColumnName)
            End Set
        End Property

    End Class

End Class

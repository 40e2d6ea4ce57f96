' Gives each row of the BIL_088 table a String property for each of its listed columns. A read
' takes the column object from dtBIL_088, fetches the raw cell through the row's default indexer,
' and passes it with that column's name to GetFieldString. A write fetches the same cell and
' passes it to SetField together with the new value and the name. The row keeps no state of its
' own beyond its cells. Every accessor therefore needs dtBIL_088 and its column members to be in
' place before the first read or write.
Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class dsTraBIL_Dichiarazione
    Inherits DataSetBase

    Partial Public Class _BIL_088Row
        Inherits DataRowBase

        ''' <summary>
        ''' Every accessor is typed String whatever the column stores. Turning a cell into text, and
        ''' text back into a cell value, is left to the two helpers reached through Me.
        ''' </summary>
        Public Property RichC_N11() As String
            Get
                ' Me(column) is the row's default indexer, keyed by the column object rather than
                ' by name, so which cell is read does not depend on the name string. Example:
                ' reading RichC_N11 passes the current N11 cell and RichC_N11Column.ColumnName.
                ' The getter returns whatever GetFieldString makes of that pair, and that includes
                ' deciding what an unset cell yields.
                Return Me.GetFieldString(Me(Me.dtBIL_088.RichC_N11Column), Me.dtBIL_088.RichC_N11Column.ColumnName)
            End Get
            Set(ByVal value As String)
                ' The setter never assigns through the indexer itself. It reads the cell's current
                ' value and hands it to SetField with the new value and the name, so any write, or
                ' any use of the old value, belongs to SetField. Writing dtBIL_088 without Me here
                ' reaches the same member as Me.dtBIL_088 in the getter; the two spellings behave
                ' alike.
                Me.SetField(Me(dtBIL_088.RichC_N11Column), value, Me.dtBIL_088.RichC_N11Column.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' The remaining properties repeat the RichC_N11 pattern. Adding a field means adding bridator
        ''' column to _BIL_088DataTable and changing the column reference in all four places, two in
        ''' Get and two in Set. If one is missed, the accessor reads or writes one column while
        ''' passing another column's name to the helper.
        ''' </summary>
        Public Property RichC_N12() As String
            Get
                ' Both lookups read dtBIL_088 again on every call and nothing is cached in the
                ' row. A second read of RichC_N12 after another write therefore goes back to the
                ' cell rather than to an earlier result.
                Return Me.GetFieldString(Me(Me.dtBIL_088.RichC_N12Column), Me.dtBIL_088.RichC_N12Column.ColumnName)
            End Get
            Set(ByVal value As String)
                ' Example: assigning row.RichC_N12 = "x" ends as SetField(current N12 cell, "x",
                ' N12's column name). The value is not trimmed, checked or converted before that
                ' call, so an empty string and Nothing both reach SetField exactly as given.
                Me.SetField(Me(dtBIL_088.RichC_N12Column), value, Me.dtBIL_088.RichC_N12Column.ColumnName)
            End Set
        End Property
        Public Property RichC_N13() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_088.RichC_N13Column), Me.dtBIL_088.RichC_N13Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(dtBIL_088.RichC_N13Column), value, Me.dtBIL_088.RichC_N13Column.ColumnName)
            End Set
        End Property
        Public Property RichC_N16() As String
            Get
                ' The numeric suffix of each property matches the column member it uses; RichC_N16
                ' reads and writes only through RichC_N16Column. Keeping property and column names
                ' in step is what lets a search by suffix find both halves.
                Return Me.GetFieldString(Me(Me.dtBIL_088.RichC_N16Column), Me.dtBIL_088.RichC_N16Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(dtBIL_088.RichC_N16Column), value, Me.dtBIL_088.RichC_N16Column.ColumnName)
            End Set
        End Property
        Public Property RichC_N18() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_088.RichC_N18Column), Me.dtBIL_088.RichC_N18Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(dtBIL_088.RichC_N18Column), value, Me.dtBIL_088.RichC_N18Column.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Declaration order is not numeric order: RichC_N85 sits between N18 and N20, and N90 and
        ''' N84 are likewise out of sequence. Search by name rather than assuming a field follows
        ''' bridator numeric neighbour. Gaps in the numbering mean only the columns named here have
        ''' accessors.
        ''' </summary>
        Public Property RichC_N85() As String
            Get
                ' Each accessor touches only its own column. Reading N85 involves neither N18 nor
                ' N20, whatever their position among the declarations.
                Return Me.GetFieldString(Me(Me.dtBIL_088.RichC_N85Column), Me.dtBIL_088.RichC_N85Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(dtBIL_088.RichC_N85Column), value, Me.dtBIL_088.RichC_N85Column.ColumnName)
            End Set
        End Property
        Public Property RichC_N20() As String
            Get
                ' No accessor here calls another accessor or reads another column. This code
                ' therefore imposes no order in which properties must be read or set; anything
                ' beyond that depends on what the helpers do.
                Return Me.GetFieldString(Me(Me.dtBIL_088.RichC_N20Column), Me.dtBIL_088.RichC_N20Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(dtBIL_088.RichC_N20Column), value, Me.dtBIL_088.RichC_N20Column.ColumnName)
            End Set
        End Property
        Public Property RichC_N21() As String
            Get
                ' Because the cell is found by column object, changing a column's ColumnName
                ' alters only the name handed to GetFieldString. The value read stays the same
                ' cell.
                Return Me.GetFieldString(Me(Me.dtBIL_088.RichC_N21Column), Me.dtBIL_088.RichC_N21Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(dtBIL_088.RichC_N21Column), value, Me.dtBIL_088.RichC_N21Column.ColumnName)
            End Set
        End Property
        Public Property RichC_N22() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_088.RichC_N22Column), Me.dtBIL_088.RichC_N22Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(dtBIL_088.RichC_N22Column), value, Me.dtBIL_088.RichC_N22Column.ColumnName)
            End Set
        End Property
        Public Property RichC_N23() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_088.RichC_N23Column), Me.dtBIL_088.RichC_N23Column.ColumnName)
            End Get
            Set(ByVal value As String)
                ' A write always begins with a read of the same cell, including on a row whose N23
                ' has never been set. Whatever that cell holds at that point is what SetField
                ' receives as the current value.
                Me.SetField(Me(dtBIL_088.RichC_N23Column), value, Me.dtBIL_088.RichC_N23Column.ColumnName)
            End Set
        End Property
        Public Property RichC_N25() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_088.RichC_N25Column), Me.dtBIL_088.RichC_N25Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(dtBIL_088.RichC_N25Column), value, Me.dtBIL_088.RichC_N25Column.ColumnName)
            End Set
        End Property
        Public Property RichC_N26() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_088.RichC_N26Column), Me.dtBIL_088.RichC_N26Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(dtBIL_088.RichC_N26Column), value, Me.dtBIL_088.RichC_N26Column.ColumnName)
            End Set
        End Property
        Public Property RichC_N27() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_088.RichC_N27Column), Me.dtBIL_088.RichC_N27Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(dtBIL_088.RichC_N27Column), value, Me.dtBIL_088.RichC_N27Column.ColumnName)
            End Set
        End Property
        Public Property RichC_N90() As String
            Get
                ' Example: with RichC_N90 set to "A", a later read passes the cell holding what
                ' SetField left there to GetFieldString. The getter returns "A" only if SetField
                ' stored it unchanged and GetFieldString returns it unchanged.
                Return Me.GetFieldString(Me(Me.dtBIL_088.RichC_N90Column), Me.dtBIL_088.RichC_N90Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(dtBIL_088.RichC_N90Column), value, Me.dtBIL_088.RichC_N90Column.ColumnName)
            End Set
        End Property
        Public Property RichC_N28() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_088.RichC_N28Column), Me.dtBIL_088.RichC_N28Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(dtBIL_088.RichC_N28Column), value, Me.dtBIL_088.RichC_N28Column.ColumnName)
            End Set
        End Property
        Public Property RichC_N30() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_088.RichC_N30Column), Me.dtBIL_088.RichC_N30Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(dtBIL_088.RichC_N30Column), value, Me.dtBIL_088.RichC_N30Column.ColumnName)
            End Set
        End Property
        Public Property RichC_N31() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_088.RichC_N31Column), Me.dtBIL_088.RichC_N31Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(dtBIL_088.RichC_N31Column), value, Me.dtBIL_088.RichC_N31Column.ColumnName)
            End Set
        End Property
        Public Property RichC_N32() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_088.RichC_N32Column), Me.dtBIL_088.RichC_N32Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(dtBIL_088.RichC_N32Column), value, Me.dtBIL_088.RichC_N32Column.ColumnName)
            End Set
        End Property
        Public Property RichC_N37() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_088.RichC_N37Column), Me.dtBIL_088.RichC_N37Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(dtBIL_088.RichC_N37Column), value, Me.dtBIL_088.RichC_N37Column.ColumnName)
            End Set
        End Property
        Public Property RichC_N38() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_088.RichC_N38Column), Me.dtBIL_088.RichC_N38Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(dtBIL_088.RichC_N38Column), value, Me.dtBIL_088.RichC_N38Column.ColumnName)
            End Set
        End Property
        Public Property RichC_N39() As String
            Get
                ' Reading and writing the same property use the same column object. A value
                ' written through RichC_N39 is therefore read back from the very cell it was
                ' written to, not from a cell found by name.
                Return Me.GetFieldString(Me(Me.dtBIL_088.RichC_N39Column), Me.dtBIL_088.RichC_N39Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(dtBIL_088.RichC_N39Column), value, Me.dtBIL_088.RichC_N39Column.ColumnName)
            End Set
        End Property
        Public Property RichC_N40() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_088.RichC_N40Column), Me.dtBIL_088.RichC_N40Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(dtBIL_088.RichC_N40Column), value, Me.dtBIL_088.RichC_N40Column.ColumnName)
            End Set
        End Property
        Public Property RichC_N41() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_088.RichC_N41Column), Me.dtBIL_088.RichC_N41Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(dtBIL_088.RichC_N41Column), value, Me.dtBIL_088.RichC_N41Column.ColumnName)
            End Set
        End Property
        Public Property RichC_N45() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_088.RichC_N45Column), Me.dtBIL_088.RichC_N45Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(dtBIL_088.RichC_N45Column), value, Me.dtBIL_088.RichC_N45Column.ColumnName)
            End Set
        End Property
        Public Property RichC_N46() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_088.RichC_N46Column), Me.dtBIL_088.RichC_N46Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(dtBIL_088.RichC_N46Column), value, Me.dtBIL_088.RichC_N46Column.ColumnName)
            End Set
        End Property
        Public Property RichC_N47() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_088.RichC_N47Column), Me.dtBIL_088.RichC_N47Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(dtBIL_088.RichC_N47Column), value, Me.dtBIL_088.RichC_N47Column.ColumnName)
            End Set
        End Property
        Public Property RichC_N50() As String
            Get
                ' Each getter is a single expression with no branch of its own. Any handling of
                ' empty, missing or unconvertible values for N50 lives entirely in GetFieldString.
                Return Me.GetFieldString(Me(Me.dtBIL_088.RichC_N50Column), Me.dtBIL_088.RichC_N50Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(dtBIL_088.RichC_N50Column), value, Me.dtBIL_088.RichC_N50Column.ColumnName)
            End Set
        End Property
        Public Property RichC_N51() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_088.RichC_N51Column), Me.dtBIL_088.RichC_N51Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(dtBIL_088.RichC_N51Column), value, Me.dtBIL_088.RichC_N51Column.ColumnName)
            End Set
        End Property
        Public Property RichC_N52() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_088.RichC_N52Column), Me.dtBIL_088.RichC_N52Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(dtBIL_088.RichC_N52Column), value, Me.dtBIL_088.RichC_N52Column.ColumnName)
            End Set
        End Property
        Public Property RichC_N53() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_088.RichC_N53Column), Me.dtBIL_088.RichC_N53Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(dtBIL_088.RichC_N53Column), value, Me.dtBIL_088.RichC_N53Column.ColumnName)
            End Set
        End Property
        Public Property RichC_N54() As String
            Get
                ' A setter returns nothing to its caller. If SetField rejects or ignores a value
                ' for N54, the only way to tell here is to read the property back afterwards.
                Return Me.GetFieldString(Me(Me.dtBIL_088.RichC_N54Column), Me.dtBIL_088.RichC_N54Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(dtBIL_088.RichC_N54Column), value, Me.dtBIL_088.RichC_N54Column.ColumnName)
            End Set
        End Property
        Public Property RichC_N61() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_088.RichC_N61Column), Me.dtBIL_088.RichC_N61Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(dtBIL_088.RichC_N61Column), value, Me.dtBIL_088.RichC_N61Column.ColumnName)
            End Set
        End Property
        Public Property RichC_N62() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_088.RichC_N62Column), Me.dtBIL_088.RichC_N62Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(dtBIL_088.RichC_N62Column), value, Me.dtBIL_088.RichC_N62Column.ColumnName)
            End Set
        End Property
        Public Property RichC_N63() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_088.RichC_N63Column), Me.dtBIL_088.RichC_N63Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(dtBIL_088.RichC_N63Column), value, Me.dtBIL_088.RichC_N63Column.ColumnName)
            End Set
        End Property
        Public Property RichC_N73() As String
            Get
                ' The column reference is evaluated inside the indexer call before the name is
                ' read for the helper argument. If dtBIL_088 were Nothing, the call would fail at
                ' that first evaluation, before either helper runs.
                Return Me.GetFieldString(Me(Me.dtBIL_088.RichC_N73Column), Me.dtBIL_088.RichC_N73Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(dtBIL_088.RichC_N73Column), value, Me.dtBIL_088.RichC_N73Column.ColumnName)
            End Set
        End Property
        Public Property RichC_N84() As String
            Get
                ' RichC_N84 is the last accessor in the class. Columns of the table that have no
                ' property here are reachable only through the row's own indexer, not through
                ' these typed properties.
                Return Me.GetFieldString(Me(Me.dtBIL_088.RichC_N84Column), Me.dtBIL_088.RichC_N84Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(dtBIL_088.RichC_N84Column), value, Me.dtBIL_088.RichC_N84Column.ColumnName)
            End Set
        End Property
    End Class

End Class

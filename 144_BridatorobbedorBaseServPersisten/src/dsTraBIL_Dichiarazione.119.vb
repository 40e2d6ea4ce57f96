Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class dsTraBIL_Dichiarazione
    Inherits DataSetBase

    Partial Public Class _BIL_088Row
        Inherits DataRowBase

        ''' <summary>
        ''' Error counters are Short (Int16), so they hold -32768 to 32767. A caller holding an
        ''' Integer count must narrow it, and CShort(40000) throws OverflowException under VB's
        ''' default overflow checking rather than wrapping.
        ''' </summary>
        Public Property Erro_N82() As Short
            Get
                ' The cell is located by bridator DataColumn object, not by name or position, so
                ' the lookup does not depend on column order or on the name text. A null cell
                ' comes back from the DataRow indexer as DBNull.Value, and turning it into a
                ' Short is left to GetFieldShort.
                Return MyBase.GetFieldShort(Me(Me.dtBIL_088.Erro_N82Column), Me.dtBIL_088.Erro_N82Column.ColumnName)
            End Get
            Set(ByVal Value As Short)
                ' Both the cell's current value and the new value are handed to SetField along
                ' with the column name, so how an assignment is applied, including any
                ' comparison with the old value, is decided in the base row, not here.
                Me.SetField(Me(Me.dtBIL_088.Erro_N82Column), Value, Me.dtBIL_088.Erro_N82Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' This follows the same pattern and range as Erro_N82; the two counters are separate
        ''' columns and neither setter touches the other.
        ''' </summary>
        Public Property Erro_N83() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dtBIL_088.Erro_N83Column), Me.dtBIL_088.Erro_N83Column.ColumnName)
            End Get
            Set(ByVal Value As Short)
                Me.SetField(Me(Me.dtBIL_088.Erro_N83Column), Value, Me.dtBIL_088.Erro_N83Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' The declaration fields are all typed as String, so any number kept here is text.
        ''' Ordering and equality are textual: "9" sorts after "10", and "05" is not equal to
        ''' "5". Parsing or formatting belongs to the caller.
        ''' </summary>
        Public Property Bil_N03() As String
            Get
                ' GetFieldString receives the raw cell, which may be DBNull.Value. What it
                ' returns for a null cell is set by DataRowBase, so code that tells "unset"
                ' apart from text should check the row's null state rather than compare
                ' strings.
                Return MyBase.GetFieldString(Me(Me.dtBIL_088.Bil_N03Column), Me.dtBIL_088.Bil_N03Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                ' The String setter takes Nothing as a valid argument at compile time. What
                ' reaches the cell for Nothing is decided by SetField, not by this property.
                Me.SetField(Me(Me.dtBIL_088.Bil_N03Column), Value, Me.dtBIL_088.Bil_N03Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' The order of the properties does not follow their numeric suffixes (N98 sits between
        ''' N03 and N06). This has no effect, because each accessor is bound to bridator column
        ''' object and never to an ordinal, so properties can be reordered without changing
        ''' which column they touch.
        ''' </summary>
        Public Property Bil_N98() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_088.Bil_N98Column), Me.dtBIL_088.Bil_N98Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dtBIL_088.Bil_N98Column), Value, Me.dtBIL_088.Bil_N98Column.ColumnName)
            End Set
        End Property

        Public Property Bil_N06() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_088.Bil_N06Column), Me.dtBIL_088.Bil_N06Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dtBIL_088.Bil_N06Column), Value, Me.dtBIL_088.Bil_N06Column.ColumnName)
            End Set
        End Property

        Public Property Bil_N08() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_088.Bil_N08Column), Me.dtBIL_088.Bil_N08Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dtBIL_088.Bil_N08Column), Value, Me.dtBIL_088.Bil_N08Column.ColumnName)
            End Set
        End Property

        Public Property Bil_N12() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_088.Bil_N12Column), Me.dtBIL_088.Bil_N12Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dtBIL_088.Bil_N12Column), Value, Me.dtBIL_088.Bil_N12Column.ColumnName)
            End Set
        End Property

        Public Property Bil_N13() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_088.Bil_N13Column), Me.dtBIL_088.Bil_N13Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dtBIL_088.Bil_N13Column), Value, Me.dtBIL_088.Bil_N13Column.ColumnName)
            End Set
        End Property

        Public Property Bil_N14() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_088.Bil_N14Column), Me.dtBIL_088.Bil_N14Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dtBIL_088.Bil_N14Column), Value, Me.dtBIL_088.Bil_N14Column.ColumnName)
            End Set
        End Property

        Public Property Bil_N15() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_088.Bil_N15Column), Me.dtBIL_088.Bil_N15Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dtBIL_088.Bil_N15Column), Value, Me.dtBIL_088.Bil_N15Column.ColumnName)
            End Set
        End Property

        Public Property Bil_N16() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_088.Bil_N16Column), Me.dtBIL_088.Bil_N16Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dtBIL_088.Bil_N16Column), Value, Me.dtBIL_088.Bil_N16Column.ColumnName)
            End Set
        End Property

        Public Property Bil_N20() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_088.Bil_N20Column), Me.dtBIL_088.Bil_N20Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dtBIL_088.Bil_N20Column), Value, Me.dtBIL_088.Bil_N20Column.ColumnName)
            End Set
        End Property

        Public Property Bil_N22() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_088.Bil_N22Column), Me.dtBIL_088.Bil_N22Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dtBIL_088.Bil_N22Column), Value, Me.dtBIL_088.Bil_N22Column.ColumnName)
            End Set
        End Property

        Public Property Bil_N23() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_088.Bil_N23Column), Me.dtBIL_088.Bil_N23Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dtBIL_088.Bil_N23Column), Value, Me.dtBIL_088.Bil_N23Column.ColumnName)
            End Set
        End Property

        Public Property Bil_N26() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_088.Bil_N26Column), Me.dtBIL_088.Bil_N26Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dtBIL_088.Bil_N26Column), Value, Me.dtBIL_088.Bil_N26Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Like every other accessor, Bil_N65 and Bil_N92 bind to their own column properties
        ''' on the table, so a suffix that looks out of sequence still maps to exactly one
        ''' column.
        ''' </summary>
        Public Property Bil_N65() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_088.Bil_N65Column), Me.dtBIL_088.Bil_N65Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dtBIL_088.Bil_N65Column), Value, Me.dtBIL_088.Bil_N65Column.ColumnName)
            End Set
        End Property

        Public Property Bil_N92() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_088.Bil_N92Column), Me.dtBIL_088.Bil_N92Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dtBIL_088.Bil_N92Column), Value, Me.dtBIL_088.Bil_N92Column.ColumnName)
            End Set
        End Property

        Public Property Bil_N27() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_088.Bil_N27Column), Me.dtBIL_088.Bil_N27Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dtBIL_088.Bil_N27Column), Value, Me.dtBIL_088.Bil_N27Column.ColumnName)
            End Set
        End Property

        Public Property Bil_N28() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_088.Bil_N28Column), Me.dtBIL_088.Bil_N28Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dtBIL_088.Bil_N28Column), Value, Me.dtBIL_088.Bil_N28Column.ColumnName)
            End Set
        End Property

        Public Property Bil_N34() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_088.Bil_N34Column), Me.dtBIL_088.Bil_N34Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dtBIL_088.Bil_N34Column), Value, Me.dtBIL_088.Bil_N34Column.ColumnName)
            End Set
        End Property

        Public Property Bil_N69() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_088.Bil_N69Column), Me.dtBIL_088.Bil_N69Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dtBIL_088.Bil_N69Column), Value, Me.dtBIL_088.Bil_N69Column.ColumnName)
            End Set
        End Property

        Public Property Bil_N35() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_088.Bil_N35Column), Me.dtBIL_088.Bil_N35Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dtBIL_088.Bil_N35Column), Value, Me.dtBIL_088.Bil_N35Column.ColumnName)
            End Set
        End Property

        Public Property Bil_N37() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_088.Bil_N37Column), Me.dtBIL_088.Bil_N37Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dtBIL_088.Bil_N37Column), Value, Me.dtBIL_088.Bil_N37Column.ColumnName)
            End Set
        End Property

        Public Property Bil_N38() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_088.Bil_N38Column), Me.dtBIL_088.Bil_N38Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dtBIL_088.Bil_N38Column), Value, Me.dtBIL_088.Bil_N38Column.ColumnName)
            End Set
        End Property

        Public Property Bil_N40() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_088.Bil_N40Column), Me.dtBIL_088.Bil_N40Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dtBIL_088.Bil_N40Column), Value, Me.dtBIL_088.Bil_N40Column.ColumnName)
            End Set
        End Property

        Public Property Bil_N41() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_088.Bil_N41Column), Me.dtBIL_088.Bil_N41Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dtBIL_088.Bil_N41Column), Value, Me.dtBIL_088.Bil_N41Column.ColumnName)
            End Set
        End Property

        Public Property Bil_N42() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_088.Bil_N42Column), Me.dtBIL_088.Bil_N42Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dtBIL_088.Bil_N42Column), Value, Me.dtBIL_088.Bil_N42Column.ColumnName)
            End Set
        End Property

        Public Property Bil_N44() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_088.Bil_N44Column), Me.dtBIL_088.Bil_N44Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dtBIL_088.Bil_N44Column), Value, Me.dtBIL_088.Bil_N44Column.ColumnName)
            End Set
        End Property

        Public Property Bil_N46() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_088.Bil_N46Column), Me.dtBIL_088.Bil_N46Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dtBIL_088.Bil_N46Column), Value, Me.dtBIL_088.Bil_N46Column.ColumnName)
            End Set
        End Property

        Public Property Bil_N52() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_088.Bil_N52Column), Me.dtBIL_088.Bil_N52Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dtBIL_088.Bil_N52Column), Value, Me.dtBIL_088.Bil_N52Column.ColumnName)
            End Set
        End Property

        Public Property Bil_N53() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_088.Bil_N53Column), Me.dtBIL_088.Bil_N53Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dtBIL_088.Bil_N53Column), Value, Me.dtBIL_088.Bil_N53Column.ColumnName)
            End Set
        End Property

        Public Property Bil_N55() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_088.Bil_N55Column), Me.dtBIL_088.Bil_N55Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dtBIL_088.Bil_N55Column), Value, Me.dtBIL_088.Bil_N55Column.ColumnName)
            End Set
        End Property

        Public Property Bil_N64() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_088.Bil_N64Column), Me.dtBIL_088.Bil_N64Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dtBIL_088.Bil_N64Column), Value, Me.dtBIL_088.Bil_N64Column.ColumnName)
            End Set
        End Property

        Public Property Bil_N67() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_088.Bil_N67Column), Me.dtBIL_088.Bil_N67Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dtBIL_088.Bil_N67Column), Value, Me.dtBIL_088.Bil_N67Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' The RichC fields use the same String accessor pattern as the Bil fields. They read
        ''' and write only their own columns, and nothing here links them to the Bil or Erro
        ''' values, so any consistency between those groups has to be enforced by the code that
        ''' fills the row.
        ''' </summary>
        Public Property RichC_B01() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_088.RichC_B01Column), Me.dtBIL_088.RichC_B01Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dtBIL_088.RichC_B01Column), Value, Me.dtBIL_088.RichC_B01Column.ColumnName)
            End Set
        End Property

        Public Property RichC_B02() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_088.RichC_B02Column), Me.dtBIL_088.RichC_B02Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Me(Me.dtBIL_088.RichC_B02Column), Value, Me.dtBIL_088.RichC_B02Column.ColumnName)
            End Set
        End Property

    End Class

End Class

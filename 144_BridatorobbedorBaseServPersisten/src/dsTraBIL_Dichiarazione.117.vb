Option Strict Off
Option Explicit On

Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class dsTraBIL_Dichiarazione
    Inherits DataSetBase

    Partial Public Class _BIL_088Row
        Inherits DataRowBase

        ''' <summary>
        ''' Each property reaches bridator column through the column object, not by position or by
        ''' name. The declaration order does not follow the numeric suffixes (N61, N64, N66, N62
        ''' ...), so it can be rearranged without changing which field a property reads. Adding a
        ''' field takes a matching column on the table and a getter and setter built the same way.
        ''' </summary>
        Public Property Comp_N61() As String
            Get
                ' The raw cell is read through the DataRow indexer before the helper runs. On a
                ' deleted row ADO.NET throws at that read, before any empty or missing handling
                ' can apply. The column name passed alongside comes from the same column object,
                ' so it always matches the value being read.
                Return GetFieldString(Me(Me.dtBIL_088.Comp_N61Column), Me.dtBIL_088.Comp_N61Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                ' The current cell value is read first and passed to SetField with the new text
                ' and the column name. That read also throws on a deleted row, so a deleted row
                ' cannot be written through these properties. Take the cell and the name from the
                ' same ...Column member, or the helper gets the value of one field and the name of
                ' another.
                SetField(Me(Me.dtBIL_088.Comp_N61Column), Value, Me.dtBIL_088.Comp_N61Column.ColumnName)
            End Set
        End Property
        Public Property Comp_N64() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_088.Comp_N64Column), Me.dtBIL_088.Comp_N64Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(Me.dtBIL_088.Comp_N64Column), Value, Me.dtBIL_088.Comp_N64Column.ColumnName)
            End Set
        End Property
        Public Property Comp_N66() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_088.Comp_N66Column), Me.dtBIL_088.Comp_N66Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(Me.dtBIL_088.Comp_N66Column), Value, Me.dtBIL_088.Comp_N66Column.ColumnName)
            End Set
        End Property
        Public Property Comp_N62() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_088.Comp_N62Column), Me.dtBIL_088.Comp_N62Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(Me.dtBIL_088.Comp_N62Column), Value, Me.dtBIL_088.Comp_N62Column.ColumnName)
            End Set
        End Property
        Public Property Comp_N63() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_088.Comp_N63Column), Me.dtBIL_088.Comp_N63Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(Me.dtBIL_088.Comp_N63Column), Value, Me.dtBIL_088.Comp_N63Column.ColumnName)
            End Set
        End Property
        Public Property Comp_N67() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_088.Comp_N67Column), Me.dtBIL_088.Comp_N67Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(Me.dtBIL_088.Comp_N67Column), Value, Me.dtBIL_088.Comp_N67Column.ColumnName)
            End Set
        End Property
        Public Property Comp_N70() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_088.Comp_N70Column), Me.dtBIL_088.Comp_N70Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(Me.dtBIL_088.Comp_N70Column), Value, Me.dtBIL_088.Comp_N70Column.ColumnName)
            End Set
        End Property
        Public Property Comp_N72() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_088.Comp_N72Column), Me.dtBIL_088.Comp_N72Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(Me.dtBIL_088.Comp_N72Column), Value, Me.dtBIL_088.Comp_N72Column.ColumnName)
            End Set
        End Property
        Public Property Comp_N73() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_088.Comp_N73Column), Me.dtBIL_088.Comp_N73Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(Me.dtBIL_088.Comp_N73Column), Value, Me.dtBIL_088.Comp_N73Column.ColumnName)
            End Set
        End Property
        Public Property Comp_N84() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_088.Comp_N84Column), Me.dtBIL_088.Comp_N84Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(Me.dtBIL_088.Comp_N84Column), Value, Me.dtBIL_088.Comp_N84Column.ColumnName)
            End Set
        End Property
        Public Property Comp_N74() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_088.Comp_N74Column), Me.dtBIL_088.Comp_N74Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(Me.dtBIL_088.Comp_N74Column), Value, Me.dtBIL_088.Comp_N74Column.ColumnName)
            End Set
        End Property
        Public Property Comp_N75() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_088.Comp_N75Column), Me.dtBIL_088.Comp_N75Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(Me.dtBIL_088.Comp_N75Column), Value, Me.dtBIL_088.Comp_N75Column.ColumnName)
            End Set
        End Property
        Public Property Comp_N76() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_088.Comp_N76Column), Me.dtBIL_088.Comp_N76Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(Me.dtBIL_088.Comp_N76Column), Value, Me.dtBIL_088.Comp_N76Column.ColumnName)
            End Set
        End Property
        Public Property Comp_N77() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_088.Comp_N77Column), Me.dtBIL_088.Comp_N77Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(Me.dtBIL_088.Comp_N77Column), Value, Me.dtBIL_088.Comp_N77Column.ColumnName)
            End Set
        End Property
        Public Property Comp_N78() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_088.Comp_N78Column), Me.dtBIL_088.Comp_N78Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(Me.dtBIL_088.Comp_N78Column), Value, Me.dtBIL_088.Comp_N78Column.ColumnName)
            End Set
        End Property
        Public Property Comp_N68() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_088.Comp_N68Column), Me.dtBIL_088.Comp_N68Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(Me.dtBIL_088.Comp_N68Column), Value, Me.dtBIL_088.Comp_N68Column.ColumnName)
            End Set
        End Property
        Public Property Comp_N79() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_088.Comp_N79Column), Me.dtBIL_088.Comp_N79Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(Me.dtBIL_088.Comp_N79Column), Value, Me.dtBIL_088.Comp_N79Column.ColumnName)
            End Set
        End Property
        Public Property Comp_N97() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_088.Comp_N97Column), Me.dtBIL_088.Comp_N97Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(Me.dtBIL_088.Comp_N97Column), Value, Me.dtBIL_088.Comp_N97Column.ColumnName)
            End Set
        End Property
        Public Property Comp_N80() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_088.Comp_N80Column), Me.dtBIL_088.Comp_N80Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(Me.dtBIL_088.Comp_N80Column), Value, Me.dtBIL_088.Comp_N80Column.ColumnName)
            End Set
        End Property
        Public Property Comp_N81() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_088.Comp_N81Column), Me.dtBIL_088.Comp_N81Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(Me.dtBIL_088.Comp_N81Column), Value, Me.dtBIL_088.Comp_N81Column.ColumnName)
            End Set
        End Property
        Public Property Comp_N82() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_088.Comp_N82Column), Me.dtBIL_088.Comp_N82Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(Me.dtBIL_088.Comp_N82Column), Value, Me.dtBIL_088.Comp_N82Column.ColumnName)
            End Set
        End Property
        Public Property Comp_N83() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_088.Comp_N83Column), Me.dtBIL_088.Comp_N83Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(Me.dtBIL_088.Comp_N83Column), Value, Me.dtBIL_088.Comp_N83Column.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' The Rich_ accessors follow the same pattern as the Comp_ ones: a String view of one
        ''' column, read and written only through the base helpers. The B16 to B20 members sit
        ''' between B02 and B03, and that order does not affect them either.
        ''' </summary>
        Public Property Rich_B01() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_088.Rich_B01Column), Me.dtBIL_088.Rich_B01Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(Me.dtBIL_088.Rich_B01Column), Value, Me.dtBIL_088.Rich_B01Column.ColumnName)
            End Set
        End Property
        Public Property Rich_B02() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_088.Rich_B02Column), Me.dtBIL_088.Rich_B02Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(Me.dtBIL_088.Rich_B02Column), Value, Me.dtBIL_088.Rich_B02Column.ColumnName)
            End Set
        End Property
        Public Property Rich_B16() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_088.Rich_B16Column), Me.dtBIL_088.Rich_B16Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(Me.dtBIL_088.Rich_B16Column), Value, Me.dtBIL_088.Rich_B16Column.ColumnName)
            End Set
        End Property
        Public Property Rich_B17() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_088.Rich_B17Column), Me.dtBIL_088.Rich_B17Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(Me.dtBIL_088.Rich_B17Column), Value, Me.dtBIL_088.Rich_B17Column.ColumnName)
            End Set
        End Property
        Public Property Rich_B03() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_088.Rich_B03Column), Me.dtBIL_088.Rich_B03Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(Me.dtBIL_088.Rich_B03Column), Value, Me.dtBIL_088.Rich_B03Column.ColumnName)
            End Set
        End Property
        Public Property Rich_B18() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_088.Rich_B18Column), Me.dtBIL_088.Rich_B18Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(Me.dtBIL_088.Rich_B18Column), Value, Me.dtBIL_088.Rich_B18Column.ColumnName)
            End Set
        End Property
        Public Property Rich_B19() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_088.Rich_B19Column), Me.dtBIL_088.Rich_B19Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(Me.dtBIL_088.Rich_B19Column), Value, Me.dtBIL_088.Rich_B19Column.ColumnName)
            End Set
        End Property
        Public Property Rich_B20() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_088.Rich_B20Column), Me.dtBIL_088.Rich_B20Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(Me.dtBIL_088.Rich_B20Column), Value, Me.dtBIL_088.Rich_B20Column.ColumnName)
            End Set
        End Property
        Public Property Rich_B04() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_088.Rich_B04Column), Me.dtBIL_088.Rich_B04Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(Me.dtBIL_088.Rich_B04Column), Value, Me.dtBIL_088.Rich_B04Column.ColumnName)
            End Set
        End Property
        Public Property Rich_B05() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_088.Rich_B05Column), Me.dtBIL_088.Rich_B05Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(Me.dtBIL_088.Rich_B05Column), Value, Me.dtBIL_088.Rich_B05Column.ColumnName)
            End Set
        End Property
        Public Property Rich_B06() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_088.Rich_B06Column), Me.dtBIL_088.Rich_B06Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(Me.dtBIL_088.Rich_B06Column), Value, Me.dtBIL_088.Rich_B06Column.ColumnName)
            End Set
        End Property
        Public Property Rich_B07() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_088.Rich_B07Column), Me.dtBIL_088.Rich_B07Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(Me.dtBIL_088.Rich_B07Column), Value, Me.dtBIL_088.Rich_B07Column.ColumnName)
            End Set
        End Property
        Public Property Rich_B08() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_088.Rich_B08Column), Me.dtBIL_088.Rich_B08Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(Me.dtBIL_088.Rich_B08Column), Value, Me.dtBIL_088.Rich_B08Column.ColumnName)
            End Set
        End Property
        Public Property Rich_B09() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_088.Rich_B09Column), Me.dtBIL_088.Rich_B09Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(Me.dtBIL_088.Rich_B09Column), Value, Me.dtBIL_088.Rich_B09Column.ColumnName)
            End Set
        End Property
    End Class

End Class

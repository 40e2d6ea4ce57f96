Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class dsTraBIL_Dichiarazione
    Inherits DataSetBase

    Partial Public Class _BIL_088Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase

        ''' <summary>
        ''' All properties in this class follow one pattern. The column object comes from
        ''' dtBIL_088 in both the getter and the setter, and bridator ColumnName travels with the
        ''' cell value, so the value and the name always refer to the same column. When adding a
        ''' field, change the column in all four places, or one of the accessors will pair a
        ''' value with another column's name.
        ''' </summary>
        Public Property RichC_B16() As String
            Get
                ' The cell is read here and handed to GetFieldString as it stands, together
                ' with the column name. This getter adds no handling of bridator own for an empty
                ' or null cell; whatever comes back is decided by that helper.
                Return MyBase.GetFieldString(MyBase.Item(Me.dtBIL_088.RichC_B16Column), Me.dtBIL_088.RichC_B16Column.ColumnName)
            End Get
            Set(ByVal value As String)
                ' The incoming value goes to SetField unchanged, whether it is Nothing, empty
                ' or any length. Any check or conversion is left to the helper, not done in
                ' this setter.
                MyBase.SetField(MyBase.Item(Me.dtBIL_088.RichC_B16Column), value, Me.dtBIL_088.RichC_B16Column.ColumnName)
            End Set
        End Property
        Public Property RichC_B17() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dtBIL_088.RichC_B17Column), Me.dtBIL_088.RichC_B17Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(MyBase.Item(Me.dtBIL_088.RichC_B17Column), value, Me.dtBIL_088.RichC_B17Column.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' The properties are not declared in numeric order: B03 follows B17 here, and B10
        ''' comes last in this group. Each one addresses bridator own column object rather than a
        ''' position, so reordering or inserting declarations does not change which column is
        ''' read or written.
        ''' </summary>
        Public Property RichC_B03() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dtBIL_088.RichC_B03Column), Me.dtBIL_088.RichC_B03Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(MyBase.Item(Me.dtBIL_088.RichC_B03Column), value, Me.dtBIL_088.RichC_B03Column.ColumnName)
            End Set
        End Property
        Public Property RichC_B18() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dtBIL_088.RichC_B18Column), Me.dtBIL_088.RichC_B18Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(MyBase.Item(Me.dtBIL_088.RichC_B18Column), value, Me.dtBIL_088.RichC_B18Column.ColumnName)
            End Set
        End Property
        Public Property RichC_B19() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dtBIL_088.RichC_B19Column), Me.dtBIL_088.RichC_B19Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(MyBase.Item(Me.dtBIL_088.RichC_B19Column), value, Me.dtBIL_088.RichC_B19Column.ColumnName)
            End Set
        End Property
        Public Property RichC_B20() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dtBIL_088.RichC_B20Column), Me.dtBIL_088.RichC_B20Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(MyBase.Item(Me.dtBIL_088.RichC_B20Column), value, Me.dtBIL_088.RichC_B20Column.ColumnName)
            End Set
        End Property
        Public Property RichC_B04() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dtBIL_088.RichC_B04Column), Me.dtBIL_088.RichC_B04Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(MyBase.Item(Me.dtBIL_088.RichC_B04Column), value, Me.dtBIL_088.RichC_B04Column.ColumnName)
            End Set
        End Property
        Public Property RichC_B05() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dtBIL_088.RichC_B05Column), Me.dtBIL_088.RichC_B05Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(MyBase.Item(Me.dtBIL_088.RichC_B05Column), value, Me.dtBIL_088.RichC_B05Column.ColumnName)
            End Set
        End Property
        Public Property RichC_B06() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dtBIL_088.RichC_B06Column), Me.dtBIL_088.RichC_B06Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(MyBase.Item(Me.dtBIL_088.RichC_B06Column), value, Me.dtBIL_088.RichC_B06Column.ColumnName)
            End Set
        End Property
        Public Property RichC_B07() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dtBIL_088.RichC_B07Column), Me.dtBIL_088.RichC_B07Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(MyBase.Item(Me.dtBIL_088.RichC_B07Column), value, Me.dtBIL_088.RichC_B07Column.ColumnName)
            End Set
        End Property
        Public Property RichC_B08() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dtBIL_088.RichC_B08Column), Me.dtBIL_088.RichC_B08Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(MyBase.Item(Me.dtBIL_088.RichC_B08Column), value, Me.dtBIL_088.RichC_B08Column.ColumnName)
            End Set
        End Property
        Public Property RichC_B09() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dtBIL_088.RichC_B09Column), Me.dtBIL_088.RichC_B09Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(MyBase.Item(Me.dtBIL_088.RichC_B09Column), value, Me.dtBIL_088.RichC_B09Column.ColumnName)
            End Set
        End Property
        Public Property RichC_B11() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dtBIL_088.RichC_B11Column), Me.dtBIL_088.RichC_B11Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(MyBase.Item(Me.dtBIL_088.RichC_B11Column), value, Me.dtBIL_088.RichC_B11Column.ColumnName)
            End Set
        End Property
        Public Property RichC_B12() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dtBIL_088.RichC_B12Column), Me.dtBIL_088.RichC_B12Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(MyBase.Item(Me.dtBIL_088.RichC_B12Column), value, Me.dtBIL_088.RichC_B12Column.ColumnName)
            End Set
        End Property
        Public Property RichC_B13() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dtBIL_088.RichC_B13Column), Me.dtBIL_088.RichC_B13Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(MyBase.Item(Me.dtBIL_088.RichC_B13Column), value, Me.dtBIL_088.RichC_B13Column.ColumnName)
            End Set
        End Property
        Public Property RichC_B14() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dtBIL_088.RichC_B14Column), Me.dtBIL_088.RichC_B14Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(MyBase.Item(Me.dtBIL_088.RichC_B14Column), value, Me.dtBIL_088.RichC_B14Column.ColumnName)
            End Set
        End Property
        Public Property RichC_B15() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dtBIL_088.RichC_B15Column), Me.dtBIL_088.RichC_B15Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(MyBase.Item(Me.dtBIL_088.RichC_B15Column), value, Me.dtBIL_088.RichC_B15Column.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Although B10 comes after B15, it still reads and writes only RichC_B10Column.
        ''' </summary>
        Public Property RichC_B10() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dtBIL_088.RichC_B10Column), Me.dtBIL_088.RichC_B10Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(MyBase.Item(Me.dtBIL_088.RichC_B10Column), value, Me.dtBIL_088.RichC_B10Column.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' The CompC group is the only one with B01 and B02, while the RichC group starts at
        ''' B03. The CompC group also has no B10 or B15 property, so the two groups do not pair
        ''' one to one by suffix. Code that walks them in parallel must not assume matching
        ''' members.
        ''' </summary>
        Public Property CompC_B01() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dtBIL_088.CompC_B01Column), Me.dtBIL_088.CompC_B01Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(MyBase.Item(Me.dtBIL_088.CompC_B01Column), value, Me.dtBIL_088.CompC_B01Column.ColumnName)
            End Set
        End Property
        Public Property CompC_B02() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dtBIL_088.CompC_B02Column), Me.dtBIL_088.CompC_B02Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(MyBase.Item(Me.dtBIL_088.CompC_B02Column), value, Me.dtBIL_088.CompC_B02Column.ColumnName)
            End Set
        End Property
        Public Property CompC_B16() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dtBIL_088.CompC_B16Column), Me.dtBIL_088.CompC_B16Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(MyBase.Item(Me.dtBIL_088.CompC_B16Column), value, Me.dtBIL_088.CompC_B16Column.ColumnName)
            End Set
        End Property
        Public Property CompC_B17() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dtBIL_088.CompC_B17Column), Me.dtBIL_088.CompC_B17Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(MyBase.Item(Me.dtBIL_088.CompC_B17Column), value, Me.dtBIL_088.CompC_B17Column.ColumnName)
            End Set
        End Property
        Public Property CompC_B03() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dtBIL_088.CompC_B03Column), Me.dtBIL_088.CompC_B03Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(MyBase.Item(Me.dtBIL_088.CompC_B03Column), value, Me.dtBIL_088.CompC_B03Column.ColumnName)
            End Set
        End Property
        Public Property CompC_B18() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dtBIL_088.CompC_B18Column), Me.dtBIL_088.CompC_B18Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(MyBase.Item(Me.dtBIL_088.CompC_B18Column), value, Me.dtBIL_088.CompC_B18Column.ColumnName)
            End Set
        End Property
        Public Property CompC_B19() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dtBIL_088.CompC_B19Column), Me.dtBIL_088.CompC_B19Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(MyBase.Item(Me.dtBIL_088.CompC_B19Column), value, Me.dtBIL_088.CompC_B19Column.ColumnName)
            End Set
        End Property
        Public Property CompC_B20() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dtBIL_088.CompC_B20Column), Me.dtBIL_088.CompC_B20Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(MyBase.Item(Me.dtBIL_088.CompC_B20Column), value, Me.dtBIL_088.CompC_B20Column.ColumnName)
            End Set
        End Property
        Public Property CompC_B04() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dtBIL_088.CompC_B04Column), Me.dtBIL_088.CompC_B04Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(MyBase.Item(Me.dtBIL_088.CompC_B04Column), value, Me.dtBIL_088.CompC_B04Column.ColumnName)
            End Set
        End Property
        Public Property CompC_B05() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dtBIL_088.CompC_B05Column), Me.dtBIL_088.CompC_B05Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(MyBase.Item(Me.dtBIL_088.CompC_B05Column), value, Me.dtBIL_088.CompC_B05Column.ColumnName)
            End Set
        End Property
        Public Property CompC_B06() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dtBIL_088.CompC_B06Column), Me.dtBIL_088.CompC_B06Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(MyBase.Item(Me.dtBIL_088.CompC_B06Column), value, Me.dtBIL_088.CompC_B06Column.ColumnName)
            End Set
        End Property
        Public Property CompC_B07() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dtBIL_088.CompC_B07Column), Me.dtBIL_088.CompC_B07Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(MyBase.Item(Me.dtBIL_088.CompC_B07Column), value, Me.dtBIL_088.CompC_B07Column.ColumnName)
            End Set
        End Property
        Public Property CompC_B08() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dtBIL_088.CompC_B08Column), Me.dtBIL_088.CompC_B08Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(MyBase.Item(Me.dtBIL_088.CompC_B08Column), value, Me.dtBIL_088.CompC_B08Column.ColumnName)
            End Set
        End Property
        Public Property CompC_B09() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dtBIL_088.CompC_B09Column), Me.dtBIL_088.CompC_B09Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(MyBase.Item(Me.dtBIL_088.CompC_B09Column), value, Me.dtBIL_088.CompC_B09Column.ColumnName)
            End Set
        End Property
        Public Property CompC_B11() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dtBIL_088.CompC_B11Column), Me.dtBIL_088.CompC_B11Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(MyBase.Item(Me.dtBIL_088.CompC_B11Column), value, Me.dtBIL_088.CompC_B11Column.ColumnName)
            End Set
        End Property
        Public Property CompC_B12() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dtBIL_088.CompC_B12Column), Me.dtBIL_088.CompC_B12Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(MyBase.Item(Me.dtBIL_088.CompC_B12Column), value, Me.dtBIL_088.CompC_B12Column.ColumnName)
            End Set
        End Property
        Public Property CompC_B13() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dtBIL_088.CompC_B13Column), Me.dtBIL_088.CompC_B13Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(MyBase.Item(Me.dtBIL_088.CompC_B13Column), value, Me.dtBIL_088.CompC_B13Column.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' This is the last accessor in the class. Columns of the table that have no property
        ''' here can only be reached through the base row, not through these typed members.
        ''' </summary>
        Public Property CompC_B14() As String
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dtBIL_088.CompC_B14Column), Me.dtBIL_088.CompC_B14Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(MyBase.Item(Me.dtBIL_088.CompC_B14Column), value, Me.dtBIL_088.CompC_B14Column.ColumnName)
            End Set
        End Property
    End Class

End Class

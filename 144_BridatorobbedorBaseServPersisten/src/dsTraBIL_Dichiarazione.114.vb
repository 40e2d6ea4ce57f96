Option Strict Off
Option Explicit On

Partial Public Class dsTraBIL_Dichiarazione
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _BIL_088Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        ''' <summary>
        ''' The properties are not declared in the order of their numeric suffixes. For example,
        ''' Rich_N96 and Rich_N98 sit between Rich_N03 and Rich_N04, so find a field by bridator name
        ''' rather than by bridator place in this list.
        ''' </summary>
        Public Property Rich_N01() As String
            Get
                ' The value is read through the DataRow indexer using the column object. On a
                ' deleted row that indexer throws before GetFieldString runs. The ColumnName
                ' passed alongside always belongs to the same column, so a column renamed in the
                ' table is picked up without editing this row.
                Return Me.GetFieldString(Me(Me.dtBIL_088.Rich_N01Column), Me.dtBIL_088.Rich_N01Column.ColumnName)
            End Get
            Set
                ' The current value is fetched through the indexer before SetField is called. A
                ' setter on a deleted row therefore throws, as the getter does, and nothing is
                ' written. SetField receives the current value, the new value and the column name
                ' together.
                Me.SetField(Me(Me.dtBIL_088.Rich_N01Column), value, Me.dtBIL_088.Rich_N01Column.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' Filler11 is mapped exactly like the Rich_N fields. It is a plain string column with bridator
        ''' own getter and setter, not a value computed from other fields.
        ''' </summary>
        Public Property Filler11() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_088.Filler11Column), Me.dtBIL_088.Filler11Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_088.Filler11Column), value, Me.dtBIL_088.Filler11Column.ColumnName)
            End Set
        End Property
        
        Public Property Rich_N02() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_088.Rich_N02Column), Me.dtBIL_088.Rich_N02Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_088.Rich_N02Column), value, Me.dtBIL_088.Rich_N02Column.ColumnName)
            End Set
        End Property
        
        Public Property Rich_N03() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_088.Rich_N03Column), Me.dtBIL_088.Rich_N03Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_088.Rich_N03Column), value, Me.dtBIL_088.Rich_N03Column.ColumnName)
            End Set
        End Property
        
        Public Property Rich_N96() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_088.Rich_N96Column), Me.dtBIL_088.Rich_N96Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_088.Rich_N96Column), value, Me.dtBIL_088.Rich_N96Column.ColumnName)
            End Set
        End Property
        
        Public Property Rich_N98() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_088.Rich_N98Column), Me.dtBIL_088.Rich_N98Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_088.Rich_N98Column), value, Me.dtBIL_088.Rich_N98Column.ColumnName)
            End Set
        End Property
        
        Public Property Rich_N04() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_088.Rich_N04Column), Me.dtBIL_088.Rich_N04Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_088.Rich_N04Column), value, Me.dtBIL_088.Rich_N04Column.ColumnName)
            End Set
        End Property
        
        Public Property Rich_N06() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_088.Rich_N06Column), Me.dtBIL_088.Rich_N06Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_088.Rich_N06Column), value, Me.dtBIL_088.Rich_N06Column.ColumnName)
            End Set
        End Property
        
        Public Property Rich_N05() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_088.Rich_N05Column), Me.dtBIL_088.Rich_N05Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_088.Rich_N05Column), value, Me.dtBIL_088.Rich_N05Column.ColumnName)
            End Set
        End Property
        
        Public Property Rich_N07() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_088.Rich_N07Column), Me.dtBIL_088.Rich_N07Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_088.Rich_N07Column), value, Me.dtBIL_088.Rich_N07Column.ColumnName)
            End Set
        End Property
        
        Public Property Rich_N08() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_088.Rich_N08Column), Me.dtBIL_088.Rich_N08Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_088.Rich_N08Column), value, Me.dtBIL_088.Rich_N08Column.ColumnName)
            End Set
        End Property
        
        Public Property Rich_N09() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_088.Rich_N09Column), Me.dtBIL_088.Rich_N09Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_088.Rich_N09Column), value, Me.dtBIL_088.Rich_N09Column.ColumnName)
            End Set
        End Property
        
        Public Property Rich_N10() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_088.Rich_N10Column), Me.dtBIL_088.Rich_N10Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_088.Rich_N10Column), value, Me.dtBIL_088.Rich_N10Column.ColumnName)
            End Set
        End Property
        
        Public Property Rich_N11() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_088.Rich_N11Column), Me.dtBIL_088.Rich_N11Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_088.Rich_N11Column), value, Me.dtBIL_088.Rich_N11Column.ColumnName)
            End Set
        End Property
        
        Public Property Rich_N12() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_088.Rich_N12Column), Me.dtBIL_088.Rich_N12Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_088.Rich_N12Column), value, Me.dtBIL_088.Rich_N12Column.ColumnName)
            End Set
        End Property
        
        Public Property Rich_N13() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_088.Rich_N13Column), Me.dtBIL_088.Rich_N13Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_088.Rich_N13Column), value, Me.dtBIL_088.Rich_N13Column.ColumnName)
            End Set
        End Property
        
        Public Property Rich_N14() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_088.Rich_N14Column), Me.dtBIL_088.Rich_N14Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_088.Rich_N14Column), value, Me.dtBIL_088.Rich_N14Column.ColumnName)
            End Set
        End Property
        
        Public Property Rich_N15() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_088.Rich_N15Column), Me.dtBIL_088.Rich_N15Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_088.Rich_N15Column), value, Me.dtBIL_088.Rich_N15Column.ColumnName)
            End Set
        End Property
        
        Public Property Rich_N16() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_088.Rich_N16Column), Me.dtBIL_088.Rich_N16Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_088.Rich_N16Column), value, Me.dtBIL_088.Rich_N16Column.ColumnName)
            End Set
        End Property
        
        Public Property Rich_N17() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_088.Rich_N17Column), Me.dtBIL_088.Rich_N17Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_088.Rich_N17Column), value, Me.dtBIL_088.Rich_N17Column.ColumnName)
            End Set
        End Property
        
        Public Property Rich_N18() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_088.Rich_N18Column), Me.dtBIL_088.Rich_N18Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_088.Rich_N18Column), value, Me.dtBIL_088.Rich_N18Column.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' Rich_N85 is declared between Rich_N18 and Rich_N19. Like every property here, it
        ''' addresses bridator column by object and not by ordinal, so moving this declaration changes
        ''' nothing at run time.
        ''' </summary>
        Public Property Rich_N85() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_088.Rich_N85Column), Me.dtBIL_088.Rich_N85Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_088.Rich_N85Column), value, Me.dtBIL_088.Rich_N85Column.ColumnName)
            End Set
        End Property
        
        Public Property Rich_N19() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_088.Rich_N19Column), Me.dtBIL_088.Rich_N19Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_088.Rich_N19Column), value, Me.dtBIL_088.Rich_N19Column.ColumnName)
            End Set
        End Property
        
        Public Property Rich_N20() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_088.Rich_N20Column), Me.dtBIL_088.Rich_N20Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_088.Rich_N20Column), value, Me.dtBIL_088.Rich_N20Column.ColumnName)
            End Set
        End Property
        
        Public Property Rich_N21() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_088.Rich_N21Column), Me.dtBIL_088.Rich_N21Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_088.Rich_N21Column), value, Me.dtBIL_088.Rich_N21Column.ColumnName)
            End Set
        End Property
        
        Public Property Rich_N22() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_088.Rich_N22Column), Me.dtBIL_088.Rich_N22Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_088.Rich_N22Column), value, Me.dtBIL_088.Rich_N22Column.ColumnName)
            End Set
        End Property
        
        Public Property Rich_N23() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_088.Rich_N23Column), Me.dtBIL_088.Rich_N23Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_088.Rich_N23Column), value, Me.dtBIL_088.Rich_N23Column.ColumnName)
            End Set
        End Property
        
        Public Property Rich_N24() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_088.Rich_N24Column), Me.dtBIL_088.Rich_N24Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_088.Rich_N24Column), value, Me.dtBIL_088.Rich_N24Column.ColumnName)
            End Set
        End Property
        
        Public Property Rich_N25() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_088.Rich_N25Column), Me.dtBIL_088.Rich_N25Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_088.Rich_N25Column), value, Me.dtBIL_088.Rich_N25Column.ColumnName)
            End Set
        End Property
        
        Public Property Rich_N26() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_088.Rich_N26Column), Me.dtBIL_088.Rich_N26Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_088.Rich_N26Column), value, Me.dtBIL_088.Rich_N26Column.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' Rich_N65, Rich_N92 and Rich_N90 are interleaved with the run from Rich_N26 to Rich_N28.
        ''' Reordering them here does not affect which column each one reads or writes.
        ''' </summary>
        Public Property Rich_N65() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_088.Rich_N65Column), Me.dtBIL_088.Rich_N65Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_088.Rich_N65Column), value, Me.dtBIL_088.Rich_N65Column.ColumnName)
            End Set
        End Property
        
        Public Property Rich_N92() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_088.Rich_N92Column), Me.dtBIL_088.Rich_N92Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_088.Rich_N92Column), value, Me.dtBIL_088.Rich_N92Column.ColumnName)
            End Set
        End Property
        
        Public Property Rich_N27() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_088.Rich_N27Column), Me.dtBIL_088.Rich_N27Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_088.Rich_N27Column), value, Me.dtBIL_088.Rich_N27Column.ColumnName)
            End Set
        End Property
        
        Public Property Rich_N90() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_088.Rich_N90Column), Me.dtBIL_088.Rich_N90Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_088.Rich_N90Column), value, Me.dtBIL_088.Rich_N90Column.ColumnName)
            End Set
        End Property
        
        Public Property Rich_N28() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_088.Rich_N28Column), Me.dtBIL_088.Rich_N28Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_088.Rich_N28Column), value, Me.dtBIL_088.Rich_N28Column.ColumnName)
            End Set
        End Property
        
        Public Property Rich_N30() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_088.Rich_N30Column), Me.dtBIL_088.Rich_N30Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_088.Rich_N30Column), value, Me.dtBIL_088.Rich_N30Column.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' A new field added to this row needs a matching column member on _BIL_088DataTable,
        ''' because both the getter and the setter reference that member directly.
        ''' </summary>
        Public Property Rich_N31() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_088.Rich_N31Column), Me.dtBIL_088.Rich_N31Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_088.Rich_N31Column), value, Me.dtBIL_088.Rich_N31Column.ColumnName)
            End Set
        End Property
    End Class
    
End Class

Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class dsTraBIL_Dichiarazione
    Inherits DataSetBase
    
    Partial Public Class _BIL_088Row
        Inherits DataRowBase
        
        ''' <summary>
        ''' Each property pairs one column object with that same column's name, in both the getter
        ''' and the setter. When adding or copying a property, all four column references must name
        ''' one column, or the value is read from one field and written to another.
        ''' </summary>
        Public Property Rich_B11() As String
            Get
                ' The cell is fetched with the DataColumn indexer rather than by name, so no
                ' string lookup happens here. The column name goes alongside to GetFieldString,
                ' which also handles null and default values; this getter adds no check of bridator
                ' own.
                Return Me.GetFieldString(Me.Item(Me.dtBIL_088.Rich_B11Column), Me.dtBIL_088.Rich_B11Column.ColumnName)
            End Get
            Set
                ' Writes go through SetField rather than assigning to Me.Item directly, so the
                ' base class conversion applies to every stored value. A direct cell assignment
                ' would bypass it.
                Me.SetField(Me.Item(Me.dtBIL_088.Rich_B11Column), Value, Me.dtBIL_088.Rich_B11Column.ColumnName)
            End Set
        End Property
        
        Public Property Rich_B12() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtBIL_088.Rich_B12Column), Me.dtBIL_088.Rich_B12Column.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtBIL_088.Rich_B12Column), Value, Me.dtBIL_088.Rich_B12Column.ColumnName)
            End Set
        End Property
        
        Public Property Rich_B13() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtBIL_088.Rich_B13Column), Me.dtBIL_088.Rich_B13Column.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtBIL_088.Rich_B13Column), Value, Me.dtBIL_088.Rich_B13Column.ColumnName)
            End Set
        End Property
        
        Public Property Rich_B14() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtBIL_088.Rich_B14Column), Me.dtBIL_088.Rich_B14Column.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtBIL_088.Rich_B14Column), Value, Me.dtBIL_088.Rich_B14Column.ColumnName)
            End Set
        End Property
        
        Public Property Rich_B15() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtBIL_088.Rich_B15Column), Me.dtBIL_088.Rich_B15Column.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtBIL_088.Rich_B15Column), Value, Me.dtBIL_088.Rich_B15Column.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' The request flags are not declared in numeric order, because B10 follows B15. Find a
        ''' field by bridator name, not by bridator position among the properties.
        ''' </summary>
        Public Property Rich_B10() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtBIL_088.Rich_B10Column), Me.dtBIL_088.Rich_B10Column.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtBIL_088.Rich_B10Column), Value, Me.dtBIL_088.Rich_B10Column.ColumnName)
            End Set
        End Property
        
        Public Property Comp_B01() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtBIL_088.Comp_B01Column), Me.dtBIL_088.Comp_B01Column.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtBIL_088.Comp_B01Column), Value, Me.dtBIL_088.Comp_B01Column.ColumnName)
            End Set
        End Property
        
        Public Property Comp_B02() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtBIL_088.Comp_B02Column), Me.dtBIL_088.Comp_B02Column.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtBIL_088.Comp_B02Column), Value, Me.dtBIL_088.Comp_B02Column.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' B16 to B20 sit between B02 and B03, and B10 comes last, so the completion flags are also
        ''' out of numeric order.
        ''' </summary>
        Public Property Comp_B16() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtBIL_088.Comp_B16Column), Me.dtBIL_088.Comp_B16Column.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtBIL_088.Comp_B16Column), Value, Me.dtBIL_088.Comp_B16Column.ColumnName)
            End Set
        End Property
        
        Public Property Comp_B17() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtBIL_088.Comp_B17Column), Me.dtBIL_088.Comp_B17Column.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtBIL_088.Comp_B17Column), Value, Me.dtBIL_088.Comp_B17Column.ColumnName)
            End Set
        End Property
        
        Public Property Comp_B03() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtBIL_088.Comp_B03Column), Me.dtBIL_088.Comp_B03Column.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtBIL_088.Comp_B03Column), Value, Me.dtBIL_088.Comp_B03Column.ColumnName)
            End Set
        End Property
        
        Public Property Comp_B18() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtBIL_088.Comp_B18Column), Me.dtBIL_088.Comp_B18Column.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtBIL_088.Comp_B18Column), Value, Me.dtBIL_088.Comp_B18Column.ColumnName)
            End Set
        End Property
        
        Public Property Comp_B19() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtBIL_088.Comp_B19Column), Me.dtBIL_088.Comp_B19Column.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtBIL_088.Comp_B19Column), Value, Me.dtBIL_088.Comp_B19Column.ColumnName)
            End Set
        End Property
        
        Public Property Comp_B20() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtBIL_088.Comp_B20Column), Me.dtBIL_088.Comp_B20Column.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtBIL_088.Comp_B20Column), Value, Me.dtBIL_088.Comp_B20Column.ColumnName)
            End Set
        End Property
        
        Public Property Comp_B04() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtBIL_088.Comp_B04Column), Me.dtBIL_088.Comp_B04Column.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtBIL_088.Comp_B04Column), Value, Me.dtBIL_088.Comp_B04Column.ColumnName)
            End Set
        End Property
        
        Public Property Comp_B05() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtBIL_088.Comp_B05Column), Me.dtBIL_088.Comp_B05Column.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtBIL_088.Comp_B05Column), Value, Me.dtBIL_088.Comp_B05Column.ColumnName)
            End Set
        End Property
        
        Public Property Comp_B06() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtBIL_088.Comp_B06Column), Me.dtBIL_088.Comp_B06Column.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtBIL_088.Comp_B06Column), Value, Me.dtBIL_088.Comp_B06Column.ColumnName)
            End Set
        End Property
        
        Public Property Comp_B07() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtBIL_088.Comp_B07Column), Me.dtBIL_088.Comp_B07Column.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtBIL_088.Comp_B07Column), Value, Me.dtBIL_088.Comp_B07Column.ColumnName)
            End Set
        End Property
        
        Public Property Comp_B08() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtBIL_088.Comp_B08Column), Me.dtBIL_088.Comp_B08Column.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtBIL_088.Comp_B08Column), Value, Me.dtBIL_088.Comp_B08Column.ColumnName)
            End Set
        End Property
        
        Public Property Comp_B09() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtBIL_088.Comp_B09Column), Me.dtBIL_088.Comp_B09Column.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtBIL_088.Comp_B09Column), Value, Me.dtBIL_088.Comp_B09Column.ColumnName)
            End Set
        End Property
        
        Public Property Comp_B11() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtBIL_088.Comp_B11Column), Me.dtBIL_088.Comp_B11Column.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtBIL_088.Comp_B11Column), Value, Me.dtBIL_088.Comp_B11Column.ColumnName)
            End Set
        End Property
        
        Public Property Comp_B12() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtBIL_088.Comp_B12Column), Me.dtBIL_088.Comp_B12Column.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtBIL_088.Comp_B12Column), Value, Me.dtBIL_088.Comp_B12Column.ColumnName)
            End Set
        End Property
        
        Public Property Comp_B13() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtBIL_088.Comp_B13Column), Me.dtBIL_088.Comp_B13Column.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtBIL_088.Comp_B13Column), Value, Me.dtBIL_088.Comp_B13Column.ColumnName)
            End Set
        End Property
        
        Public Property Comp_B14() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtBIL_088.Comp_B14Column), Me.dtBIL_088.Comp_B14Column.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtBIL_088.Comp_B14Column), Value, Me.dtBIL_088.Comp_B14Column.ColumnName)
            End Set
        End Property
        
        Public Property Comp_B15() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtBIL_088.Comp_B15Column), Me.dtBIL_088.Comp_B15Column.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtBIL_088.Comp_B15Column), Value, Me.dtBIL_088.Comp_B15Column.ColumnName)
            End Set
        End Property
        
        Public Property Comp_B10() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dtBIL_088.Comp_B10Column), Me.dtBIL_088.Comp_B10Column.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtBIL_088.Comp_B10Column), Value, Me.dtBIL_088.Comp_B10Column.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' Error codes are Short, so they hold -32768 to 32767. With Option Strict Off, assigning
        ''' an Integer such as 40000 raises an OverflowException in the implicit narrowing before
        ''' SetField runs. With Option Strict On, the caller must convert explicitly.
        ''' </summary>
        Public Property Erro_N01() As Short
            Get
                ' Turning a missing or DBNull cell into a Short is left to GetFieldShort, and
                ' nothing here guards against it.
                Return Me.GetFieldShort(Me.Item(Me.dtBIL_088.Erro_N01Column), Me.dtBIL_088.Erro_N01Column.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtBIL_088.Erro_N01Column), Value, Me.dtBIL_088.Erro_N01Column.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' Filler13 is typed and accessed like the error codes around it, through GetFieldShort and
        ''' SetField on bridator own column.
        ''' </summary>
        Public Property Filler13() As Short
            Get
                Return Me.GetFieldShort(Me.Item(Me.dtBIL_088.Filler13Column), Me.dtBIL_088.Filler13Column.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtBIL_088.Filler13Column), Value, Me.dtBIL_088.Filler13Column.ColumnName)
            End Set
        End Property
        
        Public Property Erro_N02() As Short
            Get
                Return Me.GetFieldShort(Me.Item(Me.dtBIL_088.Erro_N02Column), Me.dtBIL_088.Erro_N02Column.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtBIL_088.Erro_N02Column), Value, Me.dtBIL_088.Erro_N02Column.ColumnName)
            End Set
        End Property
        
        Public Property Erro_N03() As Short
            Get
                Return Me.GetFieldShort(Me.Item(Me.dtBIL_088.Erro_N03Column), Me.dtBIL_088.Erro_N03Column.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtBIL_088.Erro_N03Column), Value, Me.dtBIL_088.Erro_N03Column.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' N96 and N98 appear between N03 and N04, and N06 comes before N05. The numeric suffix
        ''' gives no position.
        ''' </summary>
        Public Property Erro_N96() As Short
            Get
                Return Me.GetFieldShort(Me.Item(Me.dtBIL_088.Erro_N96Column), Me.dtBIL_088.Erro_N96Column.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtBIL_088.Erro_N96Column), Value, Me.dtBIL_088.Erro_N96Column.ColumnName)
            End Set
        End Property
        
        Public Property Erro_N98() As Short
            Get
                Return Me.GetFieldShort(Me.Item(Me.dtBIL_088.Erro_N98Column), Me.dtBIL_088.Erro_N98Column.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtBIL_088.Erro_N98Column), Value, Me.dtBIL_088.Erro_N98Column.ColumnName)
            End Set
        End Property
        
        Public Property Erro_N04() As Short
            Get
                Return Me.GetFieldShort(Me.Item(Me.dtBIL_088.Erro_N04Column), Me.dtBIL_088.Erro_N04Column.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtBIL_088.Erro_N04Column), Value, Me.dtBIL_088.Erro_N04Column.ColumnName)
            End Set
        End Property
        
        Public Property Erro_N06() As Short
            Get
                Return Me.GetFieldShort(Me.Item(Me.dtBIL_088.Erro_N06Column), Me.dtBIL_088.Erro_N06Column.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtBIL_088.Erro_N06Column), Value, Me.dtBIL_088.Erro_N06Column.ColumnName)
            End Set
        End Property
        
        Public Property Erro_N05() As Short
            Get
                Return Me.GetFieldShort(Me.Item(Me.dtBIL_088.Erro_N05Column), Me.dtBIL_088.Erro_N05Column.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtBIL_088.Erro_N05Column), Value, Me.dtBIL_088.Erro_N05Column.ColumnName)
            End Set
        End Property
        
        Public Property Erro_N07() As Short
            Get
                Return Me.GetFieldShort(Me.Item(Me.dtBIL_088.Erro_N07Column), Me.dtBIL_088.Erro_N07Column.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dtBIL_088.Erro_N07Column), Value, Me.dtBIL_088.Erro_N07Column.ColumnName)
            End Set
        End Property
    End Class
End Class

Option Strict Off
Option Explicit On

Partial Public Class ds750_023
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _750_023Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        ''' <summary>
        ''' The Boolean parameter makes this an overload distinct from any parameterless Q16c4,
        ''' because VB tells same-named properties apart only by their argument list. It has no
        ''' setter, so writes cannot go through this form.
        ''' </summary>
        Public ReadOnly Property Q16c4(bolNegative As Boolean) As Long
            Get
                ' Indexing the row with the DataColumn object rather than a string avoids a lookup
                ' by name. The column name is still passed to the helper as a separate argument.
                Return Me.GetFieldlong(Me(Me.dt750_023.Q16c4Column), Me.dt750_023.Q16c4Column.ColumnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' The same pattern repeats for each field below: a read/write property with no parameters
        ''' that always passes False, plus a read-only overload that forwards the caller's
        ''' bolNegative. When adding or renaming a field, point both forms at the same column, or
        ''' they will read different data.
        ''' </summary>
        Public Property Q16c5() As Long
            Get
                ' The fixed False makes Q16c5 and Q16c5(False) go through the same call with the
                ' same arguments.
                Return Me.GetFieldlong(Me(Me.dt750_023.Q16c5Column), Me.dt750_023.Q16c5Column.ColumnName, False)
            End Get
            
            Set
                ' With Option Strict Off, implicit narrowing conversions compile without
                ' complaint. A mismatch between value and what SetField expects therefore surfaces
                ' only at run time.
                Me.SetField(Me(Me.dt750_023.Q16c5Column), value, Me.dt750_023.Q16c5Column.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' This overload shares the column of the pair above; only the flag passed to GetFieldlong
        ''' differs.
        ''' </summary>
        Public ReadOnly Property Q16c5(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_023.Q16c5Column), Me.dt750_023.Q16c5Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Q16c6() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_023.Q16c6Column), Me.dt750_023.Q16c6Column.ColumnName, False)
            End Get
            
            Set
                Me.SetField(Me(Me.dt750_023.Q16c6Column), value, Me.dt750_023.Q16c6Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Q16c6(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_023.Q16c6Column), Me.dt750_023.Q16c6Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Q16c7() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_023.Q16c7Column), Me.dt750_023.Q16c7Column.ColumnName, False)
            End Get
            
            Set
                Me.SetField(Me(Me.dt750_023.Q16c7Column), value, Me.dt750_023.Q16c7Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Q16c7(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_023.Q16c7Column), Me.dt750_023.Q16c7Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Q17c1() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_023.Q17c1Column), Me.dt750_023.Q17c1Column.ColumnName, False)
            End Get
            
            Set
                Me.SetField(Me(Me.dt750_023.Q17c1Column), value, Me.dt750_023.Q17c1Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Q17c1(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_023.Q17c1Column), Me.dt750_023.Q17c1Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Q17c2() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_023.Q17c2Column), Me.dt750_023.Q17c2Column.ColumnName, False)
            End Get
            
            Set
                Me.SetField(Me(Me.dt750_023.Q17c2Column), value, Me.dt750_023.Q17c2Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Q17c2(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_023.Q17c2Column), Me.dt750_023.Q17c2Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Q17c3() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_023.Q17c3Column), Me.dt750_023.Q17c3Column.ColumnName, False)
            End Get
            
            Set
                Me.SetField(Me(Me.dt750_023.Q17c3Column), value, Me.dt750_023.Q17c3Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Q17c3(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_023.Q17c3Column), Me.dt750_023.Q17c3Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Q17c4() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_023.Q17c4Column), Me.dt750_023.Q17c4Column.ColumnName, False)
            End Get
            
            Set
                Me.SetField(Me(Me.dt750_023.Q17c4Column), value, Me.dt750_023.Q17c4Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Q17c4(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_023.Q17c4Column), Me.dt750_023.Q17c4Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Q17c5() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_023.Q17c5Column), Me.dt750_023.Q17c5Column.ColumnName, False)
            End Get
            
            Set
                Me.SetField(Me(Me.dt750_023.Q17c5Column), value, Me.dt750_023.Q17c5Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Q17c5(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_023.Q17c5Column), Me.dt750_023.Q17c5Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Q17c6() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_023.Q17c6Column), Me.dt750_023.Q17c6Column.ColumnName, False)
            End Get
            
            Set
                Me.SetField(Me(Me.dt750_023.Q17c6Column), value, Me.dt750_023.Q17c6Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Q17c6(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_023.Q17c6Column), Me.dt750_023.Q17c6Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Q17c7() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_023.Q17c7Column), Me.dt750_023.Q17c7Column.ColumnName, False)
            End Get
            
            Set
                Me.SetField(Me(Me.dt750_023.Q17c7Column), value, Me.dt750_023.Q17c7Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Q17c7(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_023.Q17c7Column), Me.dt750_023.Q17c7Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Q18c1() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_023.Q18c1Column), Me.dt750_023.Q18c1Column.ColumnName, False)
            End Get
            
            Set
                Me.SetField(Me(Me.dt750_023.Q18c1Column), value, Me.dt750_023.Q18c1Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Q18c1(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_023.Q18c1Column), Me.dt750_023.Q18c1Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Q18c2() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_023.Q18c2Column), Me.dt750_023.Q18c2Column.ColumnName, False)
            End Get
            
            Set
                Me.SetField(Me(Me.dt750_023.Q18c2Column), value, Me.dt750_023.Q18c2Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Q18c2(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_023.Q18c2Column), Me.dt750_023.Q18c2Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Q18c3() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_023.Q18c3Column), Me.dt750_023.Q18c3Column.ColumnName, False)
            End Get
            
            Set
                Me.SetField(Me(Me.dt750_023.Q18c3Column), value, Me.dt750_023.Q18c3Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Q18c3(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_023.Q18c3Column), Me.dt750_023.Q18c3Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Q18ImpSost() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_023.Q18ImpSostColumn), Me.dt750_023.Q18ImpSostColumn.ColumnName, False)
            End Get
            
            Set
                Me.SetField(Me(Me.dt750_023.Q18ImpSostColumn), value, Me.dt750_023.Q18ImpSostColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Q18ImpSost(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_023.Q18ImpSostColumn), Me.dt750_023.Q18ImpSostColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Q18ImpSostPrec() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_023.Q18ImpSostPrecColumn), Me.dt750_023.Q18ImpSostPrecColumn.ColumnName, False)
            End Get
            
            Set
                Me.SetField(Me(Me.dt750_023.Q18ImpSostPrecColumn), value, Me.dt750_023.Q18ImpSostPrecColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Q18ImpSostPrec(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_023.Q18ImpSostPrecColumn), Me.dt750_023.Q18ImpSostPrecColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' Q19 stays a whole number, while the instalment fields that follow are Decimal.
        ''' </summary>
        Public Property Q19() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_023.Q19Column), Me.dt750_023.Q19Column.ColumnName, False)
            End Get
            
            Set
                Me.SetField(Me(Me.dt750_023.Q19Column), value, Me.dt750_023.Q19Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Q19(bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_023.Q19Column), Me.dt750_023.Q19Column.ColumnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' From here through Q19IIIRataTot the fields are Decimal and are read with GetFieldDec
        ''' instead of GetFieldlong. The property type and the helper must change together: a Long
        ''' accessor on these columns could not hold a value such as 125.50.
        ''' </summary>
        Public Property Q19IIRata() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_023.Q19IIRataColumn), Me.dt750_023.Q19IIRataColumn.ColumnName, False)
            End Get
            
            Set
                Me.SetField(Me(Me.dt750_023.Q19IIRataColumn), value, Me.dt750_023.Q19IIRataColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Q19IIRata(bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_023.Q19IIRataColumn), Me.dt750_023.Q19IIRataColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' RataInt is read and written the same way as Rata, through GetFieldDec and SetField on
        ''' bridator own column.
        ''' </summary>
        Public Property Q19IIRataInt() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_023.Q19IIRataIntColumn), Me.dt750_023.Q19IIRataIntColumn.ColumnName, False)
            End Get
            
            Set
                Me.SetField(Me(Me.dt750_023.Q19IIRataIntColumn), value, Me.dt750_023.Q19IIRataIntColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Q19IIRataInt(bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_023.Q19IIRataIntColumn), Me.dt750_023.Q19IIRataIntColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' The Tot column is stored on bridator own, like Rata and RataInt. Nothing in these accessors
        ''' computes it from the other two, so the code that fills the row has to keep the three
        ''' consistent.
        ''' </summary>
        Public Property Q19IIRataTot() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_023.Q19IIRataTotColumn), Me.dt750_023.Q19IIRataTotColumn.ColumnName, False)
            End Get
            
            Set
                Me.SetField(Me(Me.dt750_023.Q19IIRataTotColumn), value, Me.dt750_023.Q19IIRataTotColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Q19IIRataTot(bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_023.Q19IIRataTotColumn), Me.dt750_023.Q19IIRataTotColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' The third-instalment fields mirror the second-instalment ones column for column. A
        ''' change to one group's types or helpers needs the same change in the other.
        ''' </summary>
        Public Property Q19IIIRata() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_023.Q19IIIRataColumn), Me.dt750_023.Q19IIIRataColumn.ColumnName, False)
            End Get
            
            Set
                Me.SetField(Me(Me.dt750_023.Q19IIIRataColumn), value, Me.dt750_023.Q19IIIRataColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Q19IIIRata(bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_023.Q19IIIRataColumn), Me.dt750_023.Q19IIIRataColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Q19IIIRataInt() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_023.Q19IIIRataIntColumn), Me.dt750_023.Q19IIIRataIntColumn.ColumnName, False)
            End Get
            
            Set
                Me.SetField(Me(Me.dt750_023.Q19IIIRataIntColumn), value, Me.dt750_023.Q19IIIRataIntColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Q19IIIRataInt(bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_023.Q19IIIRataIntColumn), Me.dt750_023.Q19IIIRataIntColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Q19IIIRataTot() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_023.Q19IIIRataTotColumn), Me.dt750_023.Q19IIIRataTotColumn.ColumnName, False)
            End Get
            
            Set
                Me.SetField(Me(Me.dt750_023.Q19IIIRataTotColumn), value, Me.dt750_023.Q19IIIRataTotColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Q19IIIRataTot(bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_023.Q19IIIRataTotColumn), Me.dt750_023.Q19IIIRataTotColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' Like the other parameterless getters, this one always passes False to GetFieldlong.
        ''' </summary>
        Public Property Q21c1() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_023.Q21c1Column), Me.dt750_023.Q21c1Column.ColumnName, False)
            End Get
            
            Set
                Me.SetField(Me(Me.dt750_023.Q21c1Column), value, Me.dt750_023.Q21c1Column.ColumnName)
            End Set
        End Property
        
    End Class
    
End Class

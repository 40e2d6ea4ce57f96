Option Strict Off
Option Explicit On

Partial Public Class dsTraBIL_Dichiarazione
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _BIL_006Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        ''' <summary>
        ''' Visual Basic requires that once one property of a given name is declared Overloads,
        ''' every property sharing that name is too. Dropping the keyword here while the flagged
        ''' form keeps it stops compilation, so both forms must change together.
        ''' </summary>
        Public Overloads Property RiepCopPerdIAVI7() As Long
            Get
                ' The cell is found through the column object, and the column name is only handed
                ' to the base helper beside the value. Renaming the column changes what the helper
                ' receives but not which cell is read.
                Return Me.GetFieldlong(Me(Me.dtBIL_006.RiepCopPerdIAVI7Column), Me.dtBIL_006.RiepCopPerdIAVI7Column.ColumnName, False)
            End Get
            Set
                ' The setter takes no negative flag, because the flag exists only on the read
                ' side. Writes to every numeric column go through the parameterless property, so
                ' each column has exactly one setter.
                Me.SetField(Me(Me.dtBIL_006.RiepCopPerdIAVI7Column), value, Me.dtBIL_006.RiepCopPerdIAVI7Column.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' This read-only form shares bridator name with the property above. A call with no argument
        ''' resolves to the property above, which always passes False. A call with an argument, as
        ''' in RiepCopPerdIAVI7(True), resolves here and passes the caller's flag.
        ''' </summary>
        Public Overloads ReadOnly Property RiepCopPerdIAVI7(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.RiepCopPerdIAVI7Column), Me.dtBIL_006.RiepCopPerdIAVI7Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property RiepCopPerdIIAVI7() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.RiepCopPerdIIAVI7Column), Me.dtBIL_006.RiepCopPerdIIAVI7Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_006.RiepCopPerdIIAVI7Column), value, Me.dtBIL_006.RiepCopPerdIIAVI7Column.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property RiepCopPerdIIAVI7(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.RiepCopPerdIIAVI7Column), Me.dtBIL_006.RiepCopPerdIIAVI7Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property RiepCopPerdIIIAVI7() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.RiepCopPerdIIIAVI7Column), Me.dtBIL_006.RiepCopPerdIIIAVI7Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_006.RiepCopPerdIIIAVI7Column), value, Me.dtBIL_006.RiepCopPerdIIIAVI7Column.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property RiepCopPerdIIIAVI7(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.RiepCopPerdIIIAVI7Column), Me.dtBIL_006.RiepCopPerdIIIAVI7Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property RiepAltreAVI7() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.RiepAltreAVI7Column), Me.dtBIL_006.RiepAltreAVI7Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_006.RiepAltreAVI7Column), value, Me.dtBIL_006.RiepAltreAVI7Column.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property RiepAltreAVI7(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.RiepAltreAVI7Column), Me.dtBIL_006.RiepAltreAVI7Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property RiepAltreIAVI7() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.RiepAltreIAVI7Column), Me.dtBIL_006.RiepAltreIAVI7Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_006.RiepAltreIAVI7Column), value, Me.dtBIL_006.RiepAltreIAVI7Column.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property RiepAltreIAVI7(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.RiepAltreIAVI7Column), Me.dtBIL_006.RiepAltreIAVI7Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property RiepAltreIIAVI7() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.RiepAltreIIAVI7Column), Me.dtBIL_006.RiepAltreIIAVI7Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_006.RiepAltreIIAVI7Column), value, Me.dtBIL_006.RiepAltreIIAVI7Column.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property RiepAltreIIAVI7(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.RiepAltreIIAVI7Column), Me.dtBIL_006.RiepAltreIIAVI7Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property RiepAltreIIIAVI7() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.RiepAltreIIIAVI7Column), Me.dtBIL_006.RiepAltreIIIAVI7Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_006.RiepAltreIIIAVI7Column), value, Me.dtBIL_006.RiepAltreIIIAVI7Column.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property RiepAltreIIIAVI7(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.RiepAltreIIIAVI7Column), Me.dtBIL_006.RiepAltreIIIAVI7Column.ColumnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' Text fields are read through GetFieldString, which takes no negative flag. That is why
        ''' the Origine and Possib properties have no flagged read-only overload.
        ''' </summary>
        Public Property OrigineAVI8() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_006.OrigineAVI8Column), Me.dtBIL_006.OrigineAVI8Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_006.OrigineAVI8Column), value, Me.dtBIL_006.OrigineAVI8Column.ColumnName)
            End Set
        End Property
        
        Public Property PossibAVI8() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_006.PossibAVI8Column), Me.dtBIL_006.PossibAVI8Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_006.PossibAVI8Column), value, Me.dtBIL_006.PossibAVI8Column.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' The amount follows the same pair pattern as the summary columns: a read-write property
        ''' with the flag fixed to False and a read-only overload that takes it.
        ''' </summary>
        Public Overloads Property QuotaAVI8() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.QuotaAVI8Column), Me.dtBIL_006.QuotaAVI8Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_006.QuotaAVI8Column), value, Me.dtBIL_006.QuotaAVI8Column.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' Calling this with False gives exactly the parameterless getter's result, since both make
        ''' the same GetFieldlong call. Only True can differ.
        ''' </summary>
        Public Overloads ReadOnly Property QuotaAVI8(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.QuotaAVI8Column), Me.dtBIL_006.QuotaAVI8Column.ColumnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' Each reserve block repeats one column layout: two text columns, the amount, and the
        ''' summary columns, each numeric one with bridator flagged overload. A column added to one block
        ''' has to be added to the typed table as well, or the column lookup here fails at run time.
        ''' </summary>
        Public Overloads Property RiepCopPerdAVI8() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.RiepCopPerdAVI8Column), Me.dtBIL_006.RiepCopPerdAVI8Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_006.RiepCopPerdAVI8Column), value, Me.dtBIL_006.RiepCopPerdAVI8Column.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property RiepCopPerdAVI8(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.RiepCopPerdAVI8Column), Me.dtBIL_006.RiepCopPerdAVI8Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property RiepCopPerdIAVI8() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.RiepCopPerdIAVI8Column), Me.dtBIL_006.RiepCopPerdIAVI8Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_006.RiepCopPerdIAVI8Column), value, Me.dtBIL_006.RiepCopPerdIAVI8Column.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property RiepCopPerdIAVI8(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.RiepCopPerdIAVI8Column), Me.dtBIL_006.RiepCopPerdIAVI8Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property RiepCopPerdIIAVI8() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.RiepCopPerdIIAVI8Column), Me.dtBIL_006.RiepCopPerdIIAVI8Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_006.RiepCopPerdIIAVI8Column), value, Me.dtBIL_006.RiepCopPerdIIAVI8Column.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property RiepCopPerdIIAVI8(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.RiepCopPerdIIAVI8Column), Me.dtBIL_006.RiepCopPerdIIAVI8Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property RiepCopPerdIIIAVI8() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.RiepCopPerdIIIAVI8Column), Me.dtBIL_006.RiepCopPerdIIIAVI8Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_006.RiepCopPerdIIIAVI8Column), value, Me.dtBIL_006.RiepCopPerdIIIAVI8Column.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property RiepCopPerdIIIAVI8(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.RiepCopPerdIIIAVI8Column), Me.dtBIL_006.RiepCopPerdIIIAVI8Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property RiepAltreAVI8() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.RiepAltreAVI8Column), Me.dtBIL_006.RiepAltreAVI8Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_006.RiepAltreAVI8Column), value, Me.dtBIL_006.RiepAltreAVI8Column.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property RiepAltreAVI8(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.RiepAltreAVI8Column), Me.dtBIL_006.RiepAltreAVI8Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property RiepAltreIAVI8() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.RiepAltreIAVI8Column), Me.dtBIL_006.RiepAltreIAVI8Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_006.RiepAltreIAVI8Column), value, Me.dtBIL_006.RiepAltreIAVI8Column.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property RiepAltreIAVI8(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.RiepAltreIAVI8Column), Me.dtBIL_006.RiepAltreIAVI8Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property RiepAltreIIAVI8() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.RiepAltreIIAVI8Column), Me.dtBIL_006.RiepAltreIIAVI8Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_006.RiepAltreIIAVI8Column), value, Me.dtBIL_006.RiepAltreIIAVI8Column.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property RiepAltreIIAVI8(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.RiepAltreIIAVI8Column), Me.dtBIL_006.RiepAltreIIAVI8Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property RiepAltreIIIAVI8() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.RiepAltreIIIAVI8Column), Me.dtBIL_006.RiepAltreIIIAVI8Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_006.RiepAltreIIIAVI8Column), value, Me.dtBIL_006.RiepAltreIIIAVI8Column.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property RiepAltreIIIAVI8(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.RiepAltreIIIAVI8Column), Me.dtBIL_006.RiepAltreIIIAVI8Column.ColumnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' From here the next reserve starts with the same layout, reading bridator own columns from the
        ''' same table reference. Copying a block without renaming every column reference would read
        ''' and write the previous reserve's cells.
        ''' </summary>
        Public Property OrigineAVI9() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_006.OrigineAVI9Column), Me.dtBIL_006.OrigineAVI9Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_006.OrigineAVI9Column), value, Me.dtBIL_006.OrigineAVI9Column.ColumnName)
            End Set
        End Property
        
        Public Property PossibAVI9() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_006.PossibAVI9Column), Me.dtBIL_006.PossibAVI9Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_006.PossibAVI9Column), value, Me.dtBIL_006.PossibAVI9Column.ColumnName)
            End Set
        End Property
        
        Public Overloads Property QuotaAVI9() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.QuotaAVI9Column), Me.dtBIL_006.QuotaAVI9Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_006.QuotaAVI9Column), value, Me.dtBIL_006.QuotaAVI9Column.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property QuotaAVI9(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.QuotaAVI9Column), Me.dtBIL_006.QuotaAVI9Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property RiepCopPerdAVI9() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.RiepCopPerdAVI9Column), Me.dtBIL_006.RiepCopPerdAVI9Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_006.RiepCopPerdAVI9Column), value, Me.dtBIL_006.RiepCopPerdAVI9Column.ColumnName)
            End Set
        End Property
        
        Public Overloads ReadOnly Property RiepCopPerdAVI9(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.RiepCopPerdAVI9Column), Me.dtBIL_006.RiepCopPerdAVI9Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Overloads Property RiepCopPerdIAVI9() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.RiepCopPerdIAVI9Column), Me.dtBIL_006.RiepCopPerdIAVI9Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_006.RiepCopPerdIAVI9Column), value, Me.dtBIL_006.RiepCopPerdIAVI9Column.ColumnName)
            End Set
        End Property
        
    End Class
    
End Class

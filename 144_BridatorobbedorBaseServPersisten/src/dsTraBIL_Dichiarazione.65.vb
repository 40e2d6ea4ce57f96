Partial Public Class dsTraBIL_Dichiarazione
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _BIL_006Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        ''' <summary>
        ''' Settable form of RiepCopPerdAVI3. The column object and bridator ColumnName are taken from
        ''' the same typed column, so renaming the column in the table keeps both arguments in step.
        ''' </summary>
        Public Property RiepCopPerdAVI3() As Long
            Get
                ' Me(column) indexes the row by bridator DataColumn rather than by a name string. The
                ' raw value goes to GetFieldlong together with the column name, and GetFieldlong
                ' decides what comes back as a Long.
                Return Me.GetFieldlong(Me(Me.dtBIL_006.RiepCopPerdAVI3Column), Me.dtBIL_006.RiepCopPerdAVI3Column.ColumnName)
            End Get
            Set
                ' Writes go through SetField rather than straight into Me(column), so every
                ' assignment takes the base row's path. The value is a Long, so only whole amounts
                ' can be stored; any fraction must be handled before assigning.
                Me.SetField(Me(Me.dtBIL_006.RiepCopPerdAVI3Column), value, Me.dtBIL_006.RiepCopPerdAVI3Column.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' Read-only overload over the same column as the settable RiepCopPerdAVI3. VB picks it
        ''' when the caller passes a Boolean, as in row.RiepCopPerdAVI3(True). bolNegative reaches
        ''' GetFieldlong unchanged. There is no setter here, so a value read in this form cannot be
        ''' written back through the same call.
        ''' </summary>
        Public ReadOnly Property RiepCopPerdAVI3(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.RiepCopPerdAVI3Column), Me.dtBIL_006.RiepCopPerdAVI3Column.ColumnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' RiepCopPerdIAVI3 through RiepAltreIIIAVI3 repeat the pair above, each on bridator own column:
        ''' a settable Long form and a read-only Boolean overload. Changing one pair never touches
        ''' another.
        ''' </summary>
        Public Property RiepCopPerdIAVI3() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.RiepCopPerdIAVI3Column), Me.dtBIL_006.RiepCopPerdIAVI3Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_006.RiepCopPerdIAVI3Column), value, Me.dtBIL_006.RiepCopPerdIAVI3Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property RiepCopPerdIAVI3(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.RiepCopPerdIAVI3Column), Me.dtBIL_006.RiepCopPerdIAVI3Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property RiepCopPerdIIAVI3() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.RiepCopPerdIIAVI3Column), Me.dtBIL_006.RiepCopPerdIIAVI3Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_006.RiepCopPerdIIAVI3Column), value, Me.dtBIL_006.RiepCopPerdIIAVI3Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property RiepCopPerdIIAVI3(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.RiepCopPerdIIAVI3Column), Me.dtBIL_006.RiepCopPerdIIAVI3Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property RiepCopPerdIIIAVI3() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.RiepCopPerdIIIAVI3Column), Me.dtBIL_006.RiepCopPerdIIIAVI3Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_006.RiepCopPerdIIIAVI3Column), value, Me.dtBIL_006.RiepCopPerdIIIAVI3Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property RiepCopPerdIIIAVI3(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.RiepCopPerdIIIAVI3Column), Me.dtBIL_006.RiepCopPerdIIIAVI3Column.ColumnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' The RiepAltre columns follow the same numbering as the RiepCopPerd columns (plain, I,
        ''' II, III). Keep the two sets in step when adding a level.
        ''' </summary>
        Public Property RiepAltreAVI3() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.RiepAltreAVI3Column), Me.dtBIL_006.RiepAltreAVI3Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_006.RiepAltreAVI3Column), value, Me.dtBIL_006.RiepAltreAVI3Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property RiepAltreAVI3(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.RiepAltreAVI3Column), Me.dtBIL_006.RiepAltreAVI3Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property RiepAltreIAVI3() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.RiepAltreIAVI3Column), Me.dtBIL_006.RiepAltreIAVI3Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_006.RiepAltreIAVI3Column), value, Me.dtBIL_006.RiepAltreIAVI3Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property RiepAltreIAVI3(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.RiepAltreIAVI3Column), Me.dtBIL_006.RiepAltreIAVI3Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property RiepAltreIIAVI3() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.RiepAltreIIAVI3Column), Me.dtBIL_006.RiepAltreIIAVI3Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_006.RiepAltreIIAVI3Column), value, Me.dtBIL_006.RiepAltreIIAVI3Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property RiepAltreIIAVI3(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.RiepAltreIIAVI3Column), Me.dtBIL_006.RiepAltreIIAVI3Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property RiepAltreIIIAVI3() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.RiepAltreIIIAVI3Column), Me.dtBIL_006.RiepAltreIIIAVI3Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_006.RiepAltreIIIAVI3Column), value, Me.dtBIL_006.RiepAltreIIIAVI3Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property RiepAltreIIIAVI3(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.RiepAltreIIIAVI3Column), Me.dtBIL_006.RiepAltreIIIAVI3Column.ColumnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' OrigineAVI4 is text read through GetFieldString, so it has no bolNegative overload. Only
        ''' the Long amount columns have that form.
        ''' </summary>
        Public Property OrigineAVI4() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_006.OrigineAVI4Column), Me.dtBIL_006.OrigineAVI4Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_006.OrigineAVI4Column), value, Me.dtBIL_006.OrigineAVI4Column.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' PossibAVI4 is a text code like OrigineAVI4. It is stored as given, with no sign
        ''' handling.
        ''' </summary>
        Public Property PossibAVI4() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_006.PossibAVI4Column), Me.dtBIL_006.PossibAVI4Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_006.PossibAVI4Column), value, Me.dtBIL_006.PossibAVI4Column.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' Start of the amounts for the AVI4 line. Bridator quota and Riep values sit in columns
        ''' separate from the AVI3 and AVI5 ones, so setting one line never changes another.
        ''' </summary>
        Public Property QuotaAVI4() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.QuotaAVI4Column), Me.dtBIL_006.QuotaAVI4Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_006.QuotaAVI4Column), value, Me.dtBIL_006.QuotaAVI4Column.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' Read-only form of QuotaAVI4. It passes bolNegative to GetFieldlong on the same column
        ''' the settable QuotaAVI4 writes.
        ''' </summary>
        Public ReadOnly Property QuotaAVI4(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.QuotaAVI4Column), Me.dtBIL_006.QuotaAVI4Column.ColumnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' RiepCopPerdAVI4 through RiepAltreIIIAVI4 mirror the AVI3 summary set on the AVI4
        ''' columns. Each has a settable Long form and a read-only Boolean overload.
        ''' </summary>
        Public Property RiepCopPerdAVI4() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.RiepCopPerdAVI4Column), Me.dtBIL_006.RiepCopPerdAVI4Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_006.RiepCopPerdAVI4Column), value, Me.dtBIL_006.RiepCopPerdAVI4Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property RiepCopPerdAVI4(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.RiepCopPerdAVI4Column), Me.dtBIL_006.RiepCopPerdAVI4Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property RiepCopPerdIAVI4() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.RiepCopPerdIAVI4Column), Me.dtBIL_006.RiepCopPerdIAVI4Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_006.RiepCopPerdIAVI4Column), value, Me.dtBIL_006.RiepCopPerdIAVI4Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property RiepCopPerdIAVI4(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.RiepCopPerdIAVI4Column), Me.dtBIL_006.RiepCopPerdIAVI4Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property RiepCopPerdIIAVI4() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.RiepCopPerdIIAVI4Column), Me.dtBIL_006.RiepCopPerdIIAVI4Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_006.RiepCopPerdIIAVI4Column), value, Me.dtBIL_006.RiepCopPerdIIAVI4Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property RiepCopPerdIIAVI4(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.RiepCopPerdIIAVI4Column), Me.dtBIL_006.RiepCopPerdIIAVI4Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property RiepCopPerdIIIAVI4() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.RiepCopPerdIIIAVI4Column), Me.dtBIL_006.RiepCopPerdIIIAVI4Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_006.RiepCopPerdIIIAVI4Column), value, Me.dtBIL_006.RiepCopPerdIIIAVI4Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property RiepCopPerdIIIAVI4(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.RiepCopPerdIIIAVI4Column), Me.dtBIL_006.RiepCopPerdIIIAVI4Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property RiepAltreAVI4() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.RiepAltreAVI4Column), Me.dtBIL_006.RiepAltreAVI4Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_006.RiepAltreAVI4Column), value, Me.dtBIL_006.RiepAltreAVI4Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property RiepAltreAVI4(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.RiepAltreAVI4Column), Me.dtBIL_006.RiepAltreAVI4Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property RiepAltreIAVI4() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.RiepAltreIAVI4Column), Me.dtBIL_006.RiepAltreIAVI4Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_006.RiepAltreIAVI4Column), value, Me.dtBIL_006.RiepAltreIAVI4Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property RiepAltreIAVI4(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.RiepAltreIAVI4Column), Me.dtBIL_006.RiepAltreIAVI4Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property RiepAltreIIAVI4() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.RiepAltreIIAVI4Column), Me.dtBIL_006.RiepAltreIIAVI4Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_006.RiepAltreIIAVI4Column), value, Me.dtBIL_006.RiepAltreIIAVI4Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property RiepAltreIIAVI4(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.RiepAltreIIAVI4Column), Me.dtBIL_006.RiepAltreIIAVI4Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property RiepAltreIIIAVI4() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.RiepAltreIIIAVI4Column), Me.dtBIL_006.RiepAltreIIIAVI4Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_006.RiepAltreIIIAVI4Column), value, Me.dtBIL_006.RiepAltreIIIAVI4Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property RiepAltreIIIAVI4(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.RiepAltreIIIAVI4Column), Me.dtBIL_006.RiepAltreIIIAVI4Column.ColumnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' The AVI5 line starts with the same layout as AVI4: origin code, possible-use code,
        ''' quota, then the Riep summaries.
        ''' </summary>
        Public Property OrigineAVI5() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_006.OrigineAVI5Column), Me.dtBIL_006.OrigineAVI5Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_006.OrigineAVI5Column), value, Me.dtBIL_006.OrigineAVI5Column.ColumnName)
            End Set
        End Property
        
        Public Property PossibAVI5() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_006.PossibAVI5Column), Me.dtBIL_006.PossibAVI5Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_006.PossibAVI5Column), value, Me.dtBIL_006.PossibAVI5Column.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' Settable quota for the AVI5 line. Like the other amounts it is a Long written through
        ''' SetField.
        ''' </summary>
        Public Property QuotaAVI5() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.QuotaAVI5Column), Me.dtBIL_006.QuotaAVI5Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_006.QuotaAVI5Column), value, Me.dtBIL_006.QuotaAVI5Column.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' Boolean overload of QuotaAVI5. It reads the same column as the settable form above.
        ''' </summary>
        Public ReadOnly Property QuotaAVI5(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.QuotaAVI5Column), Me.dtBIL_006.QuotaAVI5Column.ColumnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' Settable RiepCopPerdAVI5, stored in bridator own column apart from RiepCopPerdAVI3 and
        ''' RiepCopPerdAVI4.
        ''' </summary>
        Public Property RiepCopPerdAVI5() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_006.RiepCopPerdAVI5Column), Me.dtBIL_006.RiepCopPerdAVI5Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dtBIL_006.RiepCopPerdAVI5Column), value, Me.dtBIL_006.RiepCopPerdAVI5Column.ColumnName)
            End Set
        End Property
        
    End Class
    
End Class

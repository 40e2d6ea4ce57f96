Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class dsTraBIL_Dichiarazione
    Inherits DataSetBase

    Partial Public Class _BIL_006Row
        Inherits DataRowBase

        ''' <summary>
        ''' No setter is declared for this column here, so every read of it must pass bolNegative
        ''' explicitly.
        ''' </summary>
        Public ReadOnly Property RiepCopPerdIIAVI13(ByVal bolNegative As Boolean) As Long
            Get
                ' bolNegative is handed to GetFieldlong unchanged. Whether and how a sign is
                ' applied is decided there, not in this row class.
                Return GetFieldlong(Me(dtBIL_006.RiepCopPerdIIAVI13Column), dtBIL_006.RiepCopPerdIIAVI13Column.ColumnName, bolNegative)
            End Get
        End Property
         
        ''' <summary>
        ''' Each numeric amount comes as a pair of properties over one column. This read-write form
        ''' reads with the flag fixed to False, and a read-only overload takes bolNegative. A value
        ''' written here is the same value the flagged overload reads. Writing never applies a sign.
        ''' </summary>
        Public Property RiepCopPerdIIIAVI13() As Long
            Get
                Return GetFieldlong(Me(dtBIL_006.RiepCopPerdIIIAVI13Column), dtBIL_006.RiepCopPerdIIIAVI13Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                ' The column object and bridator ColumnName must come from the same column. If a block
                ' is copied for a new field and only one of the two is changed, it would touch one
                ' column while naming another.
                SetField(Me(dtBIL_006.RiepCopPerdIIIAVI13Column), value, dtBIL_006.RiepCopPerdIIIAVI13Column.ColumnName)
            End Set
        End Property
      
        ''' <summary>
        ''' Visual Basic picks between this overload and the parameterless property by argument
        ''' count. RiepCopPerdIIIAVI13 reads with False, and RiepCopPerdIIIAVI13(True) passes True
        ''' through.
        ''' </summary>
        Public ReadOnly Property RiepCopPerdIIIAVI13(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dtBIL_006.RiepCopPerdIIIAVI13Column), dtBIL_006.RiepCopPerdIIIAVI13Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' The A, IA, IIA and IIIA variants are separate columns. Setting one never updates
        ''' another, so no total across them is kept in step by this class.
        ''' </summary>
        Public Property RiepAltreAVI13() As Long
            Get
                Return GetFieldlong(Me(dtBIL_006.RiepAltreAVI13Column), dtBIL_006.RiepAltreAVI13Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dtBIL_006.RiepAltreAVI13Column), value, dtBIL_006.RiepAltreAVI13Column.ColumnName)
            End Set
        End Property
       
        Public ReadOnly Property RiepAltreAVI13(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dtBIL_006.RiepAltreAVI13Column), dtBIL_006.RiepAltreAVI13Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property RiepAltreIAVI13() As Long
            Get
                Return GetFieldlong(Me(dtBIL_006.RiepAltreIAVI13Column), dtBIL_006.RiepAltreIAVI13Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dtBIL_006.RiepAltreIAVI13Column), value, dtBIL_006.RiepAltreIAVI13Column.ColumnName)
            End Set
        End Property
       
        Public ReadOnly Property RiepAltreIAVI13(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dtBIL_006.RiepAltreIAVI13Column), dtBIL_006.RiepAltreIAVI13Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property RiepAltreIIAVI13() As Long
            Get
                Return GetFieldlong(Me(dtBIL_006.RiepAltreIIAVI13Column), dtBIL_006.RiepAltreIIAVI13Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dtBIL_006.RiepAltreIIAVI13Column), value, dtBIL_006.RiepAltreIIAVI13Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property RiepAltreIIAVI13(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dtBIL_006.RiepAltreIIAVI13Column), dtBIL_006.RiepAltreIIAVI13Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property RiepAltreIIIAVI13() As Long
            Get
                Return GetFieldlong(Me(dtBIL_006.RiepAltreIIIAVI13Column), dtBIL_006.RiepAltreIIIAVI13Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dtBIL_006.RiepAltreIIIAVI13Column), value, dtBIL_006.RiepAltreIIIAVI13Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property RiepAltreIIIAVI13(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dtBIL_006.RiepAltreIIIAVI13Column), dtBIL_006.RiepAltreIIIAVI13Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Text fields have no bolNegative overload because GetFieldString takes no sign flag.
        ''' Origin and usability values are read without any sign handling.
        ''' </summary>
        Public Property OrigineAVI14() As String
            Get
                Return GetFieldString(Me(dtBIL_006.OrigineAVI14Column), dtBIL_006.OrigineAVI14Column.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(dtBIL_006.OrigineAVI14Column), value, dtBIL_006.OrigineAVI14Column.ColumnName)
            End Set
        End Property

        Public Property PossibAVI14() As String
            Get
                Return GetFieldString(Me(dtBIL_006.PossibAVI14Column), dtBIL_006.PossibAVI14Column.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(dtBIL_006.PossibAVI14Column), value, dtBIL_006.PossibAVI14Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' The share amount follows the same pairing as the other amounts. Write through this form,
        ''' and read with or without the flag.
        ''' </summary>
        Public Property QuotaAVI14() As Long
            Get
                Return GetFieldlong(Me(dtBIL_006.QuotaAVI14Column), dtBIL_006.QuotaAVI14Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dtBIL_006.QuotaAVI14Column), value, dtBIL_006.QuotaAVI14Column.ColumnName)
            End Set
        End Property
       
        Public ReadOnly Property QuotaAVI14(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dtBIL_006.QuotaAVI14Column), dtBIL_006.QuotaAVI14Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property RiepCopPerdAVI14() As Long
            Get
                Return GetFieldlong(Me(dtBIL_006.RiepCopPerdAVI14Column), dtBIL_006.RiepCopPerdAVI14Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dtBIL_006.RiepCopPerdAVI14Column), value, dtBIL_006.RiepCopPerdAVI14Column.ColumnName)
            End Set
        End Property
       
        Public ReadOnly Property RiepCopPerdAVI14(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dtBIL_006.RiepCopPerdAVI14Column), dtBIL_006.RiepCopPerdAVI14Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property RiepCopPerdIAVI14() As Long
            Get
                Return GetFieldlong(Me(dtBIL_006.RiepCopPerdIAVI14Column), dtBIL_006.RiepCopPerdIAVI14Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dtBIL_006.RiepCopPerdIAVI14Column), value, dtBIL_006.RiepCopPerdIAVI14Column.ColumnName)
            End Set
        End Property
     
        Public ReadOnly Property RiepCopPerdIAVI14(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dtBIL_006.RiepCopPerdIAVI14Column), dtBIL_006.RiepCopPerdIAVI14Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property RiepCopPerdIIAVI14() As Long
            Get
                Return GetFieldlong(Me(dtBIL_006.RiepCopPerdIIAVI14Column), dtBIL_006.RiepCopPerdIIAVI14Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dtBIL_006.RiepCopPerdIIAVI14Column), value, dtBIL_006.RiepCopPerdIIAVI14Column.ColumnName)
            End Set
        End Property
       
        Public ReadOnly Property RiepCopPerdIIAVI14(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dtBIL_006.RiepCopPerdIIAVI14Column), dtBIL_006.RiepCopPerdIIAVI14Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property RiepCopPerdIIIAVI14() As Long
            Get
                Return GetFieldlong(Me(dtBIL_006.RiepCopPerdIIIAVI14Column), dtBIL_006.RiepCopPerdIIIAVI14Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dtBIL_006.RiepCopPerdIIIAVI14Column), value, dtBIL_006.RiepCopPerdIIIAVI14Column.ColumnName)
            End Set
        End Property
       
        Public ReadOnly Property RiepCopPerdIIIAVI14(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dtBIL_006.RiepCopPerdIIIAVI14Column), dtBIL_006.RiepCopPerdIIIAVI14Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property RiepAltreAVI14() As Long
            Get
                Return GetFieldlong(Me(dtBIL_006.RiepAltreAVI14Column), dtBIL_006.RiepAltreAVI14Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dtBIL_006.RiepAltreAVI14Column), value, dtBIL_006.RiepAltreAVI14Column.ColumnName)
            End Set
        End Property
       
        Public ReadOnly Property RiepAltreAVI14(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dtBIL_006.RiepAltreAVI14Column), dtBIL_006.RiepAltreAVI14Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property RiepAltreIAVI14() As Long
            Get
                Return GetFieldlong(Me(dtBIL_006.RiepAltreIAVI14Column), dtBIL_006.RiepAltreIAVI14Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dtBIL_006.RiepAltreIAVI14Column), value, dtBIL_006.RiepAltreIAVI14Column.ColumnName)
            End Set
        End Property
       
        Public ReadOnly Property RiepAltreIAVI14(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dtBIL_006.RiepAltreIAVI14Column), dtBIL_006.RiepAltreIAVI14Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property RiepAltreIIAVI14() As Long
            Get
                Return GetFieldlong(Me(dtBIL_006.RiepAltreIIAVI14Column), dtBIL_006.RiepAltreIIAVI14Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dtBIL_006.RiepAltreIIAVI14Column), value, dtBIL_006.RiepAltreIIAVI14Column.ColumnName)
            End Set
        End Property
      
        Public ReadOnly Property RiepAltreIIAVI14(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dtBIL_006.RiepAltreIIAVI14Column), dtBIL_006.RiepAltreIIAVI14Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property RiepAltreIIIAVI14() As Long
            Get
                Return GetFieldlong(Me(dtBIL_006.RiepAltreIIIAVI14Column), dtBIL_006.RiepAltreIIIAVI14Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dtBIL_006.RiepAltreIIIAVI14Column), value, dtBIL_006.RiepAltreIIIAVI14Column.ColumnName)
            End Set
        End Property
       
        Public ReadOnly Property RiepAltreIIIAVI14(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dtBIL_006.RiepAltreIIIAVI14Column), dtBIL_006.RiepAltreIIIAVI14Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' This block repeats the AVI14 layout of origin, usability, share and losses covered, but
        ''' each property maps to bridator own AVII column. A change made to one section's properties
        ''' does not carry over to the other.
        ''' </summary>
        Public Property OrigineAVII() As String
            Get
                Return GetFieldString(Me(dtBIL_006.OrigineAVIIColumn), dtBIL_006.OrigineAVIIColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(dtBIL_006.OrigineAVIIColumn), value, dtBIL_006.OrigineAVIIColumn.ColumnName)
            End Set
        End Property

        Public Property PossibAVII() As String
            Get
                Return GetFieldString(Me(dtBIL_006.PossibAVIIColumn), dtBIL_006.PossibAVIIColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                SetField(Me(dtBIL_006.PossibAVIIColumn), value, dtBIL_006.PossibAVIIColumn.ColumnName)
            End Set
        End Property

        Public Property QuotaAVII() As Long
            Get
                Return GetFieldlong(Me(dtBIL_006.QuotaAVIIColumn), dtBIL_006.QuotaAVIIColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dtBIL_006.QuotaAVIIColumn), value, dtBIL_006.QuotaAVIIColumn.ColumnName)
            End Set
        End Property
     
        Public ReadOnly Property QuotaAVII(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dtBIL_006.QuotaAVIIColumn), dtBIL_006.QuotaAVIIColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property RiepCopPerdAVII() As Long
            Get
                Return GetFieldlong(Me(dtBIL_006.RiepCopPerdAVIIColumn), dtBIL_006.RiepCopPerdAVIIColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dtBIL_006.RiepCopPerdAVIIColumn), value, dtBIL_006.RiepCopPerdAVIIColumn.ColumnName)
            End Set
        End Property
     
        Public ReadOnly Property RiepCopPerdAVII(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dtBIL_006.RiepCopPerdAVIIColumn), dtBIL_006.RiepCopPerdAVIIColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property RiepCopPerdIAVII() As Long
            Get
                Return GetFieldlong(Me(dtBIL_006.RiepCopPerdIAVIIColumn), dtBIL_006.RiepCopPerdIAVIIColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dtBIL_006.RiepCopPerdIAVIIColumn), value, dtBIL_006.RiepCopPerdIAVIIColumn.ColumnName)
            End Set
        End Property
      
        Public ReadOnly Property RiepCopPerdIAVII(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dtBIL_006.RiepCopPerdIAVIIColumn), dtBIL_006.RiepCopPerdIAVIIColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property RiepCopPerdIIAVII() As Long
            Get
                Return GetFieldlong(Me(dtBIL_006.RiepCopPerdIIAVIIColumn), dtBIL_006.RiepCopPerdIIAVIIColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                SetField(Me(dtBIL_006.RiepCopPerdIIAVIIColumn), value, dtBIL_006.RiepCopPerdIIAVIIColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property RiepCopPerdIIAVII(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dtBIL_006.RiepCopPerdIIAVIIColumn), dtBIL_006.RiepCopPerdIIAVIIColumn.ColumnName, bolNegative)
            End Get
        End Property

    End Class

End Class

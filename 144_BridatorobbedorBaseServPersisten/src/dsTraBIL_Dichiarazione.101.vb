Imports Bridator.Framework.Base.Serv_DefBase


Partial Public Class dsTraBIL_Dichiarazione
    Inherits DataSetBase
    
    Partial Public Class _BIL_008Row
        Inherits DataRowBase
        
        ''' <summary>
        ''' Each property reads one column of this row and passes the column's current ColumnName
        ''' with it. Renaming a column on the table therefore changes the name the base helpers
        ''' receive, with no edit here.
        ''' </summary>
        Public Property BloccaRicCat3 As String
            
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dtBIL_008.BloccaRicCat3Column), Me.dtBIL_008.BloccaRicCat3Column.ColumnName)
            End Get
            
            Set
                MyBase.SetField(Of String)(MyBase.Item(Me.dtBIL_008.BloccaRicCat3Column), value, Me.dtBIL_008.BloccaRicCat3Column.ColumnName)
            End Set
            
        End Property
        
        ''' <summary>
        ''' The parameterless getter always passes False, so AttTesoreria_R returns the same value
        ''' as AttTesoreria_R(False). Callers that need the flag set must use the overload.
        ''' </summary>
        Public Property AttTesoreria_R As Long
            
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_008.AttTesoreria_RColumn), Me.dtBIL_008.AttTesoreria_RColumn.ColumnName, False)
            End Get
            
            Set
                ' No flag reaches the write path. A value read through the overload with True goes
                ' to SetField exactly as the caller holds it.
                MyBase.SetField(Of Long)(MyBase.Item(Me.dtBIL_008.AttTesoreria_RColumn), value, Me.dtBIL_008.AttTesoreria_RColumn.ColumnName)
            End Set
            
        End Property
        
        ''' <summary>
        ''' VB lets a property be overloaded by bridator parameter list, so this read-only form shares
        ''' bridator name with the read-write one. It has no setter: values are always stored through the
        ''' parameterless property, and the flag only affects reading.
        ''' </summary>
        Public ReadOnly Property AttTesoreria_R(ByVal bolNegative As Boolean) As Long
            
            Get
                ' bolNegative is passed unchanged to GetFieldlong. This row has no sign logic of
                ' bridator own, so the meaning of the flag depends entirely on that base helper.
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_008.AttTesoreria_RColumn), Me.dtBIL_008.AttTesoreria_RColumn.ColumnName, bolNegative)
            End Get
            
        End Property
        
        Public Property AttTesoreria_S As Long
            
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_008.AttTesoreria_SColumn), Me.dtBIL_008.AttTesoreria_SColumn.ColumnName, False)
            End Get
            
            Set
                MyBase.SetField(Of Long)(MyBase.Item(Me.dtBIL_008.AttTesoreria_SColumn), value, Me.dtBIL_008.AttTesoreria_SColumn.ColumnName)
            End Set
            
        End Property
        
        Public ReadOnly Property AttTesoreria_S(ByVal bolNegative As Boolean) As Long
            
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_008.AttTesoreria_SColumn), Me.dtBIL_008.AttTesoreria_SColumn.ColumnName, bolNegative)
            End Get
            
        End Property
        
        ''' <summary>
        ''' The Short properties use GetFieldShort and have no flag overload. The setter's Short
        ''' parameter rejects anything outside -32,768 to 32,767 before SetField runs: under Option
        ''' Strict On the narrowing is a compile error, otherwise it throws OverflowException, e.g.
        ''' for an Integer of 40000.
        ''' </summary>
        Public Property CalcDiffDed As Short
            
            Get
                Return MyBase.GetFieldShort(MyBase.Item(Me.dtBIL_008.CalcDiffDedColumn), Me.dtBIL_008.CalcDiffDedColumn.ColumnName)
            End Get
            
            Set
                MyBase.SetField(Of Short)(MyBase.Item(Me.dtBIL_008.CalcDiffDedColumn), value, Me.dtBIL_008.CalcDiffDedColumn.ColumnName)
            End Set
            
        End Property
        
        Public Property CalcDiffImp As Short
            
            Get
                Return MyBase.GetFieldShort(MyBase.Item(Me.dtBIL_008.CalcDiffImpColumn), Me.dtBIL_008.CalcDiffImpColumn.ColumnName)
            End Get
            
            Set
                MyBase.SetField(Of Short)(MyBase.Item(Me.dtBIL_008.CalcDiffImpColumn), value, Me.dtBIL_008.CalcDiffImpColumn.ColumnName)
            End Set
            
        End Property
        
        Public Property CalcImpCorrIRAP As Short
            
            Get
                Return MyBase.GetFieldShort(MyBase.Item(Me.dtBIL_008.CalcImpCorrIRAPColumn), Me.dtBIL_008.CalcImpCorrIRAPColumn.ColumnName)
            End Get
            
            Set
                MyBase.SetField(Of Short)(MyBase.Item(Me.dtBIL_008.CalcImpCorrIRAPColumn), value, Me.dtBIL_008.CalcImpCorrIRAPColumn.ColumnName)
            End Set
            
        End Property
        
        ''' <summary>
        ''' String columns are read through GetFieldString and have no flag variant.
        ''' </summary>
        Public Property IncRiepCorrDiffAnt As String
            
            Get
                Return MyBase.GetFieldString(MyBase.Item(Me.dtBIL_008.IncRiepCorrDiffAntColumn), Me.dtBIL_008.IncRiepCorrDiffAntColumn.ColumnName)
            End Get
            
            Set
                MyBase.SetField(Of String)(MyBase.Item(Me.dtBIL_008.IncRiepCorrDiffAntColumn), value, Me.dtBIL_008.IncRiepCorrDiffAntColumn.ColumnName)
            End Set
            
        End Property
        
        ''' <summary>
        ''' From here to ImpEsPrec_C, each amount is a pair of Long columns, _P and _C. Each column
        ''' has three matching pieces: a read-write property, a read-only overload taking
        ''' bolNegative, and a column on _BIL_008DataTable. A new amount needs all three for each
        ''' side of the pair.
        ''' </summary>
        Public Property E20_P As Long
            
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_008.E20_PColumn), Me.dtBIL_008.E20_PColumn.ColumnName, False)
            End Get
            
            Set
                MyBase.SetField(Of Long)(MyBase.Item(Me.dtBIL_008.E20_PColumn), value, Me.dtBIL_008.E20_PColumn.ColumnName)
            End Set
            
        End Property
        
        Public ReadOnly Property E20_P(ByVal bolNegative As Boolean) As Long
            
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_008.E20_PColumn), Me.dtBIL_008.E20_PColumn.ColumnName, bolNegative)
            End Get
            
        End Property
        
        Public Property E20_C As Long
            
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_008.E20_CColumn), Me.dtBIL_008.E20_CColumn.ColumnName, False)
            End Get
            
            Set
                MyBase.SetField(Of Long)(MyBase.Item(Me.dtBIL_008.E20_CColumn), value, Me.dtBIL_008.E20_CColumn.ColumnName)
            End Set
            
        End Property
        
        Public ReadOnly Property E20_C(ByVal bolNegative As Boolean) As Long
            
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_008.E20_CColumn), Me.dtBIL_008.E20_CColumn.ColumnName, bolNegative)
            End Get
            
        End Property
        
        Public Property Correnti_P As Long
            
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_008.Correnti_PColumn), Me.dtBIL_008.Correnti_PColumn.ColumnName, False)
            End Get
            
            Set
                MyBase.SetField(Of Long)(MyBase.Item(Me.dtBIL_008.Correnti_PColumn), value, Me.dtBIL_008.Correnti_PColumn.ColumnName)
            End Set
            
        End Property
        
        Public ReadOnly Property Correnti_P(ByVal bolNegative As Boolean) As Long
            
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_008.Correnti_PColumn), Me.dtBIL_008.Correnti_PColumn.ColumnName, bolNegative)
            End Get
            
        End Property
        
        Public Property Correnti_C As Long
            
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_008.Correnti_CColumn), Me.dtBIL_008.Correnti_CColumn.ColumnName, False)
            End Get
            
            Set
                MyBase.SetField(Of Long)(MyBase.Item(Me.dtBIL_008.Correnti_CColumn), value, Me.dtBIL_008.Correnti_CColumn.ColumnName)
            End Set
            
        End Property
        
        Public ReadOnly Property Correnti_C(ByVal bolNegative As Boolean) As Long
            
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_008.Correnti_CColumn), Me.dtBIL_008.Correnti_CColumn.ColumnName, bolNegative)
            End Get
            
        End Property
        
        Public Property IRES_P As Long
            
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_008.IRES_PColumn), Me.dtBIL_008.IRES_PColumn.ColumnName, False)
            End Get
            
            Set
                MyBase.SetField(Of Long)(MyBase.Item(Me.dtBIL_008.IRES_PColumn), value, Me.dtBIL_008.IRES_PColumn.ColumnName)
            End Set
            
        End Property
        
        Public ReadOnly Property IRES_P(ByVal bolNegative As Boolean) As Long
            
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_008.IRES_PColumn), Me.dtBIL_008.IRES_PColumn.ColumnName, bolNegative)
            End Get
            
        End Property
        
        Public Property IRES_C As Long
            
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_008.IRES_CColumn), Me.dtBIL_008.IRES_CColumn.ColumnName, False)
            End Get
            
            Set
                MyBase.SetField(Of Long)(MyBase.Item(Me.dtBIL_008.IRES_CColumn), value, Me.dtBIL_008.IRES_CColumn.ColumnName)
            End Set
            
        End Property
        
        Public ReadOnly Property IRES_C(ByVal bolNegative As Boolean) As Long
            
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_008.IRES_CColumn), Me.dtBIL_008.IRES_CColumn.ColumnName, bolNegative)
            End Get
            
        End Property
        
        Public Property IRAP_P As Long
            
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_008.IRAP_PColumn), Me.dtBIL_008.IRAP_PColumn.ColumnName, False)
            End Get
            
            Set
                MyBase.SetField(Of Long)(MyBase.Item(Me.dtBIL_008.IRAP_PColumn), value, Me.dtBIL_008.IRAP_PColumn.ColumnName)
            End Set
            
        End Property
        
        Public ReadOnly Property IRAP_P(ByVal bolNegative As Boolean) As Long
            
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_008.IRAP_PColumn), Me.dtBIL_008.IRAP_PColumn.ColumnName, bolNegative)
            End Get
            
        End Property
        
        Public Property IRAP_C As Long
            
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_008.IRAP_CColumn), Me.dtBIL_008.IRAP_CColumn.ColumnName, False)
            End Get
            
            Set
                MyBase.SetField(Of Long)(MyBase.Item(Me.dtBIL_008.IRAP_CColumn), value, Me.dtBIL_008.IRAP_CColumn.ColumnName)
            End Set
            
        End Property
        
        Public ReadOnly Property IRAP_C(ByVal bolNegative As Boolean) As Long
            
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_008.IRAP_CColumn), Me.dtBIL_008.IRAP_CColumn.ColumnName, bolNegative)
            End Get
            
        End Property
        
        Public Property ImpSost_P As Long
            
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_008.ImpSost_PColumn), Me.dtBIL_008.ImpSost_PColumn.ColumnName, False)
            End Get
            
            Set
                MyBase.SetField(Of Long)(MyBase.Item(Me.dtBIL_008.ImpSost_PColumn), value, Me.dtBIL_008.ImpSost_PColumn.ColumnName)
            End Set
            
        End Property
        
        Public ReadOnly Property ImpSost_P(ByVal bolNegative As Boolean) As Long
            
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_008.ImpSost_PColumn), Me.dtBIL_008.ImpSost_PColumn.ColumnName, bolNegative)
            End Get
            
        End Property
        
        Public Property ImpSost_C As Long
            
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_008.ImpSost_CColumn), Me.dtBIL_008.ImpSost_CColumn.ColumnName, False)
            End Get
            
            Set
                MyBase.SetField(Of Long)(MyBase.Item(Me.dtBIL_008.ImpSost_CColumn), value, Me.dtBIL_008.ImpSost_CColumn.ColumnName)
            End Set
            
        End Property
        
        Public ReadOnly Property ImpSost_C(ByVal bolNegative As Boolean) As Long
            
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_008.ImpSost_CColumn), Me.dtBIL_008.ImpSost_CColumn.ColumnName, bolNegative)
            End Get
            
        End Property
        
        Public Property OneriTraspCons_P As Long
            
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_008.OneriTraspCons_PColumn), Me.dtBIL_008.OneriTraspCons_PColumn.ColumnName, False)
            End Get
            
            Set
                MyBase.SetField(Of Long)(MyBase.Item(Me.dtBIL_008.OneriTraspCons_PColumn), value, Me.dtBIL_008.OneriTraspCons_PColumn.ColumnName)
            End Set
            
        End Property
        
        Public ReadOnly Property OneriTraspCons_P(ByVal bolNegative As Boolean) As Long
            
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_008.OneriTraspCons_PColumn), Me.dtBIL_008.OneriTraspCons_PColumn.ColumnName, bolNegative)
            End Get
            
        End Property
        
        Public Property OneriTraspCons_C As Long
            
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_008.OneriTraspCons_CColumn), Me.dtBIL_008.OneriTraspCons_CColumn.ColumnName, False)
            End Get
            
            Set
                MyBase.SetField(Of Long)(MyBase.Item(Me.dtBIL_008.OneriTraspCons_CColumn), value, Me.dtBIL_008.OneriTraspCons_CColumn.ColumnName)
            End Set
            
        End Property
        
        Public ReadOnly Property OneriTraspCons_C(ByVal bolNegative As Boolean) As Long
            
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_008.OneriTraspCons_CColumn), Me.dtBIL_008.OneriTraspCons_CColumn.ColumnName, bolNegative)
            End Get
            
        End Property
        
        Public Property ProvTraspCons_P As Long
            
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_008.ProvTraspCons_PColumn), Me.dtBIL_008.ProvTraspCons_PColumn.ColumnName, False)
            End Get
            
            Set
                MyBase.SetField(Of Long)(MyBase.Item(Me.dtBIL_008.ProvTraspCons_PColumn), value, Me.dtBIL_008.ProvTraspCons_PColumn.ColumnName)
            End Set
            
        End Property
        
        Public ReadOnly Property ProvTraspCons_P(ByVal bolNegative As Boolean) As Long
            
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_008.ProvTraspCons_PColumn), Me.dtBIL_008.ProvTraspCons_PColumn.ColumnName, bolNegative)
            End Get
            
        End Property
        
        Public Property ProvTraspCons_C As Long
            
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_008.ProvTraspCons_CColumn), Me.dtBIL_008.ProvTraspCons_CColumn.ColumnName, False)
            End Get
            
            Set
                MyBase.SetField(Of Long)(MyBase.Item(Me.dtBIL_008.ProvTraspCons_CColumn), value, Me.dtBIL_008.ProvTraspCons_CColumn.ColumnName)
            End Set
            
        End Property
        
        Public ReadOnly Property ProvTraspCons_C(ByVal bolNegative As Boolean) As Long
            
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_008.ProvTraspCons_CColumn), Me.dtBIL_008.ProvTraspCons_CColumn.ColumnName, bolNegative)
            End Get
            
        End Property
        
        Public Property ImpEsPrec_P As Long
            
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_008.ImpEsPrec_PColumn), Me.dtBIL_008.ImpEsPrec_PColumn.ColumnName, False)
            End Get
            
            Set
                MyBase.SetField(Of Long)(MyBase.Item(Me.dtBIL_008.ImpEsPrec_PColumn), value, Me.dtBIL_008.ImpEsPrec_PColumn.ColumnName)
            End Set
            
        End Property
        
        Public ReadOnly Property ImpEsPrec_P(ByVal bolNegative As Boolean) As Long
            
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_008.ImpEsPrec_PColumn), Me.dtBIL_008.ImpEsPrec_PColumn.ColumnName, bolNegative)
            End Get
            
        End Property
        
        Public Property ImpEsPrec_C As Long
            
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_008.ImpEsPrec_CColumn), Me.dtBIL_008.ImpEsPrec_CColumn.ColumnName, False)
            End Get
            
            Set
                MyBase.SetField(Of Long)(MyBase.Item(Me.dtBIL_008.ImpEsPrec_CColumn), value, Me.dtBIL_008.ImpEsPrec_CColumn.ColumnName)
            End Set
            
        End Property
        
        Public ReadOnly Property ImpEsPrec_C(ByVal bolNegative As Boolean) As Long
            
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_008.ImpEsPrec_CColumn), Me.dtBIL_008.ImpEsPrec_CColumn.ColumnName, bolNegative)
            End Get
            
        End Property
        
        ''' <summary>
        ''' ImpDiffAnt_P has only the parameterless read-write form, so it can only be read with
        ''' False passed to GetFieldlong.
        ''' </summary>
        Public Property ImpDiffAnt_P As Long
            
            Get
                Return MyBase.GetFieldlong(MyBase.Item(Me.dtBIL_008.ImpDiffAnt_PColumn), Me.dtBIL_008.ImpDiffAnt_PColumn.ColumnName, False)
            End Get
            
            Set
                MyBase.SetField(Of Long)(MyBase.Item(Me.dtBIL_008.ImpDiffAnt_PColumn), value, Me.dtBIL_008.ImpDiffAnt_PColumn.ColumnName)
            End Set
            
        End Property
        
    End Class
    
End Class

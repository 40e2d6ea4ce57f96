Imports Bridator.Framework.Base.Serv_DefBase
Partial Public Class dsTraIMP_Dichiarazione
    Inherits DataSetBase
    Partial Public Class _IMP_280Row
        Inherits DataRowBase
        ''' <summary>
        ''' This amount is typed Long, so it holds whole numbers only. Any fractional figure has to
        ''' be brought to a whole value before it is assigned.
        ''' </summary>
        Public Property Accantonamenti_Ind() As Long
            Get
                ' The cell value and the column name are taken from the same column object.
                ' Renaming the column in the table keeps both arguments consistent without editing
                ' this line.
                Return GetFieldlong(Me(dtIMP_280.Accantonamenti_IndColumn), dtIMP_280.Accantonamenti_IndColumn.ColumnName)
            End Get
            Set(ByVal Value As Long)
                ' SetField receives the current cell value, the new value and the column name, not
                ' the column itself. All three are taken from the same column object here and in
                ' every setter below. Mixing columns between them would pair one cell with another
                ' column's name.
                SetField(Me(dtIMP_280.Accantonamenti_IndColumn), Value, dtIMP_280.Accantonamenti_IndColumn.ColumnName)
            End Set
        End Property ' Accantonamenti_Ind 
        ''' <summary>
        ''' This overload shares bridator name with the plain property and reads the same column. Bridator
        ''' only difference is that it forwards bolNegative to GetFieldlong. It is read-only, so
        ''' every write of the amount goes through the plain setter, whichever form callers read
        ''' with. The same pairing repeats for each Long amount below.
        ''' </summary>
        Public ReadOnly Property [Accantonamenti_Ind](ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dtIMP_280.Accantonamenti_IndColumn), dtIMP_280.Accantonamenti_IndColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property OneriDiversi() As Long
            Get
                Return GetFieldlong(Me(dtIMP_280.OneriDiversiColumn), dtIMP_280.OneriDiversiColumn.ColumnName)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dtIMP_280.OneriDiversiColumn), Value, dtIMP_280.OneriDiversiColumn.ColumnName)
            End Set
        End Property ' OneriDiversi 
        Public ReadOnly Property [OneriDiversi](ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dtIMP_280.OneriDiversiColumn), dtIMP_280.OneriDiversiColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property GestioneFinCalc() As Long
            Get
                Return GetFieldlong(Me(dtIMP_280.GestioneFinCalcColumn), dtIMP_280.GestioneFinCalcColumn.ColumnName)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dtIMP_280.GestioneFinCalcColumn), Value, dtIMP_280.GestioneFinCalcColumn.ColumnName)
            End Set
        End Property ' GestioneFinCalc 
        Public ReadOnly Property [GestioneFinCalc](ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dtIMP_280.GestioneFinCalcColumn), dtIMP_280.GestioneFinCalcColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property InteressiFinCalc() As Long
            Get
                Return GetFieldlong(Me(dtIMP_280.InteressiFinCalcColumn), dtIMP_280.InteressiFinCalcColumn.ColumnName)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dtIMP_280.InteressiFinCalcColumn), Value, dtIMP_280.InteressiFinCalcColumn.ColumnName)
            End Set
        End Property ' InteressiFinCalc 
        Public ReadOnly Property [InteressiFinCalc](ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dtIMP_280.InteressiFinCalcColumn), dtIMP_280.InteressiFinCalcColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property ValBeniStr() As Long
            Get
                Return GetFieldlong(Me(dtIMP_280.ValBeniStrColumn), dtIMP_280.ValBeniStrColumn.ColumnName)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dtIMP_280.ValBeniStrColumn), Value, dtIMP_280.ValBeniStrColumn.ColumnName)
            End Set
        End Property ' ValBeniStr 
        Public ReadOnly Property [ValBeniStr](ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dtIMP_280.ValBeniStrColumn), dtIMP_280.ValBeniStrColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property Quadratura() As Long
            Get
                Return GetFieldlong(Me(dtIMP_280.QuadraturaColumn), dtIMP_280.QuadraturaColumn.ColumnName)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dtIMP_280.QuadraturaColumn), Value, dtIMP_280.QuadraturaColumn.ColumnName)
            End Set
        End Property ' Quadratura 
        Public ReadOnly Property [Quadratura](ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dtIMP_280.QuadraturaColumn), dtIMP_280.QuadraturaColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property Reddito() As Long
            Get
                Return GetFieldlong(Me(dtIMP_280.RedditoColumn), dtIMP_280.RedditoColumn.ColumnName)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dtIMP_280.RedditoColumn), Value, dtIMP_280.RedditoColumn.ColumnName)
            End Set
        End Property ' Reddito 
        Public ReadOnly Property [Reddito](ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dtIMP_280.RedditoColumn), dtIMP_280.RedditoColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property TerFabbImpo() As Long
            Get
                Return GetFieldlong(Me(dtIMP_280.TerFabbImpoColumn), dtIMP_280.TerFabbImpoColumn.ColumnName)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dtIMP_280.TerFabbImpoColumn), Value, dtIMP_280.TerFabbImpoColumn.ColumnName)
            End Set
        End Property ' TerFabbImpo 
        Public ReadOnly Property [TerFabbImpo](ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dtIMP_280.TerFabbImpoColumn), dtIMP_280.TerFabbImpoColumn.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' This indicator is stored as Short rather than Boolean and is read through GetFieldShort
        ''' instead of GetFieldlong. It has no bolNegative form. Changing bridator type means changing
        ''' the property type, the getter helper and the setter's Value type together.
        ''' </summary>
        Public Property TerFabbImpo_Flag() As Short
            Get
                Return GetFieldShort(Me(dtIMP_280.TerFabbImpo_FlagColumn), dtIMP_280.TerFabbImpo_FlagColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                SetField(Me(dtIMP_280.TerFabbImpo_FlagColumn), Value, dtIMP_280.TerFabbImpo_FlagColumn.ColumnName)
            End Set
        End Property ' TerFabbImpo_Flag 
        Public Property PerdCreditiDed() As Long
            Get
                Return GetFieldlong(Me(dtIMP_280.PerdCreditiDedColumn), dtIMP_280.PerdCreditiDedColumn.ColumnName)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dtIMP_280.PerdCreditiDedColumn), Value, dtIMP_280.PerdCreditiDedColumn.ColumnName)
            End Set
        End Property ' PerdCreditiDed 
        Public ReadOnly Property [PerdCreditiDed](ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dtIMP_280.PerdCreditiDedColumn), dtIMP_280.PerdCreditiDedColumn.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' This indicator follows the same Short pattern as TerFabbImpo_Flag. It sits next to the
        ''' PerdCreditiDed amount but has bridator own column, so setting one never changes the other.
        ''' </summary>
        Public Property PerdCredDed_Flag() As Short
            Get
                Return GetFieldShort(Me(dtIMP_280.PerdCredDed_FlagColumn), dtIMP_280.PerdCredDed_FlagColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                SetField(Me(dtIMP_280.PerdCredDed_FlagColumn), Value, dtIMP_280.PerdCredDed_FlagColumn.ColumnName)
            End Set
        End Property ' PerdCredDed_Flag 
        Public Property AltriCompPosDaRed() As Long
            Get
                Return GetFieldlong(Me(dtIMP_280.AltriCompPosDaRedColumn), dtIMP_280.AltriCompPosDaRedColumn.ColumnName)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dtIMP_280.AltriCompPosDaRedColumn), Value, dtIMP_280.AltriCompPosDaRedColumn.ColumnName)
            End Set
        End Property ' AltriCompPosDaRed 
        Public ReadOnly Property [AltriCompPosDaRed](ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dtIMP_280.AltriCompPosDaRedColumn), dtIMP_280.AltriCompPosDaRedColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property AltriCompNegDaRed() As Long
            Get
                Return GetFieldlong(Me(dtIMP_280.AltriCompNegDaRedColumn), dtIMP_280.AltriCompNegDaRedColumn.ColumnName)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dtIMP_280.AltriCompNegDaRedColumn), Value, dtIMP_280.AltriCompNegDaRedColumn.ColumnName)
            End Set
        End Property ' AltriCompNegDaRed 
        Public ReadOnly Property [AltriCompNegDaRed](ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dtIMP_280.AltriCompNegDaRedColumn), dtIMP_280.AltriCompNegDaRedColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property ErogLibDaContab() As Long
            Get
                Return GetFieldlong(Me(dtIMP_280.ErogLibDaContabColumn), dtIMP_280.ErogLibDaContabColumn.ColumnName)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dtIMP_280.ErogLibDaContabColumn), Value, dtIMP_280.ErogLibDaContabColumn.ColumnName)
            End Set
        End Property ' ErogLibDaContab 
        Public ReadOnly Property [ErogLibDaContab](ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dtIMP_280.ErogLibDaContabColumn), dtIMP_280.ErogLibDaContabColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property ErogLibInded() As Long
            Get
                Return GetFieldlong(Me(dtIMP_280.ErogLibIndedColumn), dtIMP_280.ErogLibIndedColumn.ColumnName)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dtIMP_280.ErogLibIndedColumn), Value, dtIMP_280.ErogLibIndedColumn.ColumnName)
            End Set
        End Property ' ErogLibInded 
        Public ReadOnly Property [ErogLibInded](ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dtIMP_280.ErogLibIndedColumn), dtIMP_280.ErogLibIndedColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property ErogLibDed() As Long
            Get
                Return GetFieldlong(Me(dtIMP_280.ErogLibDedColumn), dtIMP_280.ErogLibDedColumn.ColumnName)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dtIMP_280.ErogLibDedColumn), Value, dtIMP_280.ErogLibDedColumn.ColumnName)
            End Set
        End Property ' ErogLibDed 
        Public ReadOnly Property [ErogLibDed](ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dtIMP_280.ErogLibDedColumn), dtIMP_280.ErogLibDedColumn.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' This Short indicator has no matching amount property in this row. Writing it affects
        ''' only bridator own column.
        ''' </summary>
        Public Property IntPass_Ind_Flag() As Short
            Get
                Return GetFieldShort(Me(dtIMP_280.IntPass_Ind_FlagColumn), dtIMP_280.IntPass_Ind_FlagColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                SetField(Me(dtIMP_280.IntPass_Ind_FlagColumn), Value, dtIMP_280.IntPass_Ind_FlagColumn.ColumnName)
            End Set
        End Property ' IntPass_Ind_Flag 
        Public Property EsIniBeniDistrutti() As Long
            Get
                Return GetFieldlong(Me(dtIMP_280.EsIniBeniDistruttiColumn), dtIMP_280.EsIniBeniDistruttiColumn.ColumnName)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dtIMP_280.EsIniBeniDistruttiColumn), Value, dtIMP_280.EsIniBeniDistruttiColumn.ColumnName)
            End Set
        End Property ' EsIniBeniDistrutti 
        Public ReadOnly Property [EsIniBeniDistrutti](ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dtIMP_280.EsIniBeniDistruttiColumn), dtIMP_280.EsIniBeniDistruttiColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property BeniDistrAggio() As Long
            Get
                Return GetFieldlong(Me(dtIMP_280.BeniDistrAggioColumn), dtIMP_280.BeniDistrAggioColumn.ColumnName)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dtIMP_280.BeniDistrAggioColumn), Value, dtIMP_280.BeniDistrAggioColumn.ColumnName)
            End Set
        End Property ' BeniDistrAggio 
        Public ReadOnly Property [BeniDistrAggio](ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dtIMP_280.BeniDistrAggioColumn), dtIMP_280.BeniDistrAggioColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property Maggiorazioni() As Long
            Get
                Return GetFieldlong(Me(dtIMP_280.MaggiorazioniColumn), dtIMP_280.MaggiorazioniColumn.ColumnName)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dtIMP_280.MaggiorazioniColumn), Value, dtIMP_280.MaggiorazioniColumn.ColumnName)
            End Set
        End Property ' Maggiorazioni 
        Public ReadOnly Property [Maggiorazioni](ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dtIMP_280.MaggiorazioniColumn), dtIMP_280.MaggiorazioniColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property Trasferimenti() As Long
            Get
                Return GetFieldlong(Me(dtIMP_280.TrasferimentiColumn), dtIMP_280.TrasferimentiColumn.ColumnName)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dtIMP_280.TrasferimentiColumn), Value, dtIMP_280.TrasferimentiColumn.ColumnName)
            End Set
        End Property ' Trasferimenti 
        Public ReadOnly Property [Trasferimenti](ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dtIMP_280.TrasferimentiColumn), dtIMP_280.TrasferimentiColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property MinusvalenzeF23() As Long
            Get
                Return GetFieldlong(Me(dtIMP_280.MinusvalenzeF23Column), dtIMP_280.MinusvalenzeF23Column.ColumnName)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dtIMP_280.MinusvalenzeF23Column), Value, dtIMP_280.MinusvalenzeF23Column.ColumnName)
            End Set
        End Property ' MinusvalenzeF23 
        Public ReadOnly Property [MinusvalenzeF23](ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dtIMP_280.MinusvalenzeF23Column), dtIMP_280.MinusvalenzeF23Column.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' For AccTFRFondi only the plain read and write exist. It has no bolNegative overload like
        ''' the other Long amounts in this row, so calls passing a Boolean will not compile against
        ''' it.
        ''' </summary>
        Public Property AccTFRFondi() As Long
            Get
                Return GetFieldlong(Me(dtIMP_280.AccTFRFondiColumn), dtIMP_280.AccTFRFondiColumn.ColumnName)
            End Get
            Set(ByVal Value As Long)
                SetField(Me(dtIMP_280.AccTFRFondiColumn), Value, dtIMP_280.AccTFRFondiColumn.ColumnName)
            End Set
        End Property ' AccTFRFondi 
    End Class ' _IMP_280Row

End Class ' dsTraIMP_Dichiarazione

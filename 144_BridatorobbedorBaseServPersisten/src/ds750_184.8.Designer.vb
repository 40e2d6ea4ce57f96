Partial Public Class ds750_184
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _750_184Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Public Property S135_c5() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_184.S135_c5Column), Me.dt750_184.S135_c5Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_184.S135_c5Column), value, Me.dt750_184.S135_c5Column.ColumnName)
            End Set
        End Property
        
        Public Property S135_c6() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_184.S135_c6Column), Me.dt750_184.S135_c6Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_184.S135_c6Column), value, Me.dt750_184.S135_c6Column.ColumnName)
            End Set
        End Property
        
        Public Property S135_c7_ComLeg() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_184.S135_c7_ComLegColumn), Me.dt750_184.S135_c7_ComLegColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_184.S135_c7_ComLegColumn), value, Me.dt750_184.S135_c7_ComLegColumn.ColumnName)
            End Set
        End Property
        
        Public Property S135_c7_ProLeg() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_184.S135_c7_ProLegColumn), Me.dt750_184.S135_c7_ProLegColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_184.S135_c7_ProLegColumn), value, Me.dt750_184.S135_c7_ProLegColumn.ColumnName)
            End Set
        End Property
        
        Public Property S135_c7_IndLeg() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_184.S135_c7_IndLegColumn), Me.dt750_184.S135_c7_IndLegColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_184.S135_c7_IndLegColumn), value, Me.dt750_184.S135_c7_IndLegColumn.ColumnName)
            End Set
        End Property
        
        Public Property S135_c8() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_184.S135_c8Column), Me.dt750_184.S135_c8Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_184.S135_c8Column), value, Me.dt750_184.S135_c8Column.ColumnName)
            End Set
        End Property
        
        Public Property S135_c9() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_184.S135_c9Column), Me.dt750_184.S135_c9Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_184.S135_c9Column), value, Me.dt750_184.S135_c9Column.ColumnName)
            End Set
        End Property
        
        Public Property S136() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_184.S136Column), Me.dt750_184.S136Column.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_184.S136Column), value, Me.dt750_184.S136Column.ColumnName)
            End Set
        End Property
        
        Public Property S401CodAiuto() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_184.S401CodAiutoColumn), Me.dt750_184.S401CodAiutoColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_184.S401CodAiutoColumn), value, Me.dt750_184.S401CodAiutoColumn.ColumnName)
            End Set
        End Property
        
        Public Property S401Quadro() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_184.S401QuadroColumn), Me.dt750_184.S401QuadroColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_184.S401QuadroColumn), value, Me.dt750_184.S401QuadroColumn.ColumnName)
            End Set
        End Property
        
        Public Property S401TipoNorma() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_184.S401TipoNormaColumn), Me.dt750_184.S401TipoNormaColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_184.S401TipoNormaColumn), value, Me.dt750_184.S401TipoNormaColumn.ColumnName)
            End Set
        End Property
        
        Public Property S401Anno() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_184.S401AnnoColumn), Me.dt750_184.S401AnnoColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_184.S401AnnoColumn), value, Me.dt750_184.S401AnnoColumn.ColumnName)
            End Set
        End Property
        
        Public Property S401Numero() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_184.S401NumeroColumn), Me.dt750_184.S401NumeroColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_184.S401NumeroColumn), value, Me.dt750_184.S401NumeroColumn.ColumnName)
            End Set
        End Property
        
        Public Property S401Articolo() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_184.S401ArticoloColumn), Me.dt750_184.S401ArticoloColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_184.S401ArticoloColumn), value, Me.dt750_184.S401ArticoloColumn.ColumnName)
            End Set
        End Property
        
        Public Property S401Estensione() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_184.S401EstensioneColumn), Me.dt750_184.S401EstensioneColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_184.S401EstensioneColumn), value, Me.dt750_184.S401EstensioneColumn.ColumnName)
            End Set
        End Property
        
        Public Property S401Comma_Num() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_184.S401Comma_NumColumn), Me.dt750_184.S401Comma_NumColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_184.S401Comma_NumColumn), value, Me.dt750_184.S401Comma_NumColumn.ColumnName)
            End Set
        End Property
        
        Public Property S401Comma_Est() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_184.S401Comma_EstColumn), Me.dt750_184.S401Comma_EstColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_184.S401Comma_EstColumn), value, Me.dt750_184.S401Comma_EstColumn.ColumnName)
            End Set
        End Property
        
        Public Property S401Comma_Let() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_184.S401Comma_LetColumn), Me.dt750_184.S401Comma_LetColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_184.S401Comma_LetColumn), value, Me.dt750_184.S401Comma_LetColumn.ColumnName)
            End Set
        End Property
        
        Public Property S401CodCar() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_184.S401CodCarColumn), Me.dt750_184.S401CodCarColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_184.S401CodCarColumn), value, Me.dt750_184.S401CodCarColumn.ColumnName)
            End Set
        End Property
        
        Public Property S401CodForGiu() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_184.S401CodForGiuColumn), Me.dt750_184.S401CodForGiuColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_184.S401CodForGiuColumn), value, Me.dt750_184.S401CodForGiuColumn.ColumnName)
            End Set
        End Property
        
        Public Property S401DimImpresa() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_184.S401DimImpresaColumn), Me.dt750_184.S401DimImpresaColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_184.S401DimImpresaColumn), value, Me.dt750_184.S401DimImpresaColumn.ColumnName)
            End Set
        End Property
        
        Public Property S401CodAtt() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_184.S401CodAttColumn), Me.dt750_184.S401CodAttColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_184.S401CodAttColumn), value, Me.dt750_184.S401CodAttColumn.ColumnName)
            End Set
        End Property
        
        Public Property S401Settore() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_184.S401SettoreColumn), Me.dt750_184.S401SettoreColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_184.S401SettoreColumn), value, Me.dt750_184.S401SettoreColumn.ColumnName)
            End Set
        End Property
        
        Public Property S401TipoSIEG() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_184.S401TipoSIEGColumn), Me.dt750_184.S401TipoSIEGColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_184.S401TipoSIEGColumn), value, Me.dt750_184.S401TipoSIEGColumn.ColumnName)
            End Set
        End Property
        
        Public Property S401Importo() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S401ImportoColumn), Me.dt750_184.S401ImportoColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_184.S401ImportoColumn), value, Me.dt750_184.S401ImportoColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property S401Importo(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S401ImportoColumn), Me.dt750_184.S401ImportoColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property S401DataIni() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_184.S401DataIniColumn), Me.dt750_184.S401DataIniColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_184.S401DataIniColumn), value, Me.dt750_184.S401DataIniColumn.ColumnName)
            End Set
        End Property
        
        Public Property S401DataFin() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_184.S401DataFinColumn), Me.dt750_184.S401DataFinColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_184.S401DataFinColumn), value, Me.dt750_184.S401DataFinColumn.ColumnName)
            End Set
        End Property
        
        Public Property S401CodRegProg() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_184.S401CodRegProgColumn), Me.dt750_184.S401CodRegProgColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_184.S401CodRegProgColumn), value, Me.dt750_184.S401CodRegProgColumn.ColumnName)
            End Set
        End Property
        
        Public Property S401CodCom() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_184.S401CodComColumn), Me.dt750_184.S401CodComColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_184.S401CodComColumn), value, Me.dt750_184.S401CodComColumn.ColumnName)
            End Set
        End Property
        
        Public Property S401Obbiettivo() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_184.S401ObbiettivoColumn), Me.dt750_184.S401ObbiettivoColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_184.S401ObbiettivoColumn), value, Me.dt750_184.S401ObbiettivoColumn.ColumnName)
            End Set
        End Property
        
        Public Property S401TipologiaCosti() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_184.S401TipologiaCostiColumn), Me.dt750_184.S401TipologiaCostiColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_184.S401TipologiaCostiColumn), value, Me.dt750_184.S401TipologiaCostiColumn.ColumnName)
            End Set
        End Property
        
        Public Property S401CostiAgev() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S401CostiAgevColumn), Me.dt750_184.S401CostiAgevColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_184.S401CostiAgevColumn), value, Me.dt750_184.S401CostiAgevColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property S401CostiAgev(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S401CostiAgevColumn), Me.dt750_184.S401CostiAgevColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property S401IntAiuto() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_184.S401IntAiutoColumn), Me.dt750_184.S401IntAiutoColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_184.S401IntAiutoColumn), value, Me.dt750_184.S401IntAiutoColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property S401IntAiuto(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_184.S401IntAiutoColumn), Me.dt750_184.S401IntAiutoColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property S401ImpAiutoSpet() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S401ImpAiutoSpetColumn), Me.dt750_184.S401ImpAiutoSpetColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_184.S401ImpAiutoSpetColumn), value, Me.dt750_184.S401ImpAiutoSpetColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property S401ImpAiutoSpet(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S401ImpAiutoSpetColumn), Me.dt750_184.S401ImpAiutoSpetColumn.ColumnName, bolNegative)
            End Get
        End Property
        
    End Class
    
End Class

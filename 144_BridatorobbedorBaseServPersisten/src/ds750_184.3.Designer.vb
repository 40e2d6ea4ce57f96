Partial Public Class ds750_184
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _750_184Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Private dt750_184 As _750_184DataTable
        
        Public ReadOnly Property S2c4(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S2c4Column), Me.dt750_184.S2c4Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property S3c1() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S3c1Column), Me.dt750_184.S3c1Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_184.S3c1Column), value, Me.dt750_184.S3c1Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S3c1(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S3c1Column), Me.dt750_184.S3c1Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property S3c2() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S3c2Column), Me.dt750_184.S3c2Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_184.S3c2Column), value, Me.dt750_184.S3c2Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S3c2(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S3c2Column), Me.dt750_184.S3c2Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property S3c3() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S3c3Column), Me.dt750_184.S3c3Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_184.S3c3Column), value, Me.dt750_184.S3c3Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S3c3(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S3c3Column), Me.dt750_184.S3c3Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property S3c4() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S3c4Column), Me.dt750_184.S3c4Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_184.S3c4Column), value, Me.dt750_184.S3c4Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S3c4(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S3c4Column), Me.dt750_184.S3c4Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property S4c1() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S4c1Column), Me.dt750_184.S4c1Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_184.S4c1Column), value, Me.dt750_184.S4c1Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S4c1(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S4c1Column), Me.dt750_184.S4c1Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property S4c2() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S4c2Column), Me.dt750_184.S4c2Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_184.S4c2Column), value, Me.dt750_184.S4c2Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S4c2(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S4c2Column), Me.dt750_184.S4c2Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property S4c3() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S4c3Column), Me.dt750_184.S4c3Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_184.S4c3Column), value, Me.dt750_184.S4c3Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S4c3(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S4c3Column), Me.dt750_184.S4c3Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property S4c4() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S4c4Column), Me.dt750_184.S4c4Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_184.S4c4Column), value, Me.dt750_184.S4c4Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S4c4(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S4c4Column), Me.dt750_184.S4c4Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property S5PerdLim() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S5PerdLimColumn), Me.dt750_184.S5PerdLimColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_184.S5PerdLimColumn), value, Me.dt750_184.S5PerdLimColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S5PerdLim(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S5PerdLimColumn), Me.dt750_184.S5PerdLimColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property S6PerdPiena() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S6PerdPienaColumn), Me.dt750_184.S6PerdPienaColumn.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_184.S6PerdPienaColumn), value, Me.dt750_184.S6PerdPienaColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S6PerdPiena(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S6PerdPienaColumn), Me.dt750_184.S6PerdPienaColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property S7PlusvRat_c1() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S7PlusvRat_c1Column), Me.dt750_184.S7PlusvRat_c1Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_184.S7PlusvRat_c1Column), value, Me.dt750_184.S7PlusvRat_c1Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S7PlusvRat_c1(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S7PlusvRat_c1Column), Me.dt750_184.S7PlusvRat_c1Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property S7PlusvRat_c2() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S7PlusvRat_c2Column), Me.dt750_184.S7PlusvRat_c2Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_184.S7PlusvRat_c2Column), value, Me.dt750_184.S7PlusvRat_c2Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S7PlusvRat_c2(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S7PlusvRat_c2Column), Me.dt750_184.S7PlusvRat_c2Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property S8QuotaPlusv_c1() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S8QuotaPlusv_c1Column), Me.dt750_184.S8QuotaPlusv_c1Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_184.S8QuotaPlusv_c1Column), value, Me.dt750_184.S8QuotaPlusv_c1Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S8QuotaPlusv_c1(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S8QuotaPlusv_c1Column), Me.dt750_184.S8QuotaPlusv_c1Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property S8QuotaPlusv_c2() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S8QuotaPlusv_c2Column), Me.dt750_184.S8QuotaPlusv_c2Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_184.S8QuotaPlusv_c2Column), value, Me.dt750_184.S8QuotaPlusv_c2Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S8QuotaPlusv_c2(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S8QuotaPlusv_c2Column), Me.dt750_184.S8QuotaPlusv_c2Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property S9ContrRat_c1() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S9ContrRat_c1Column), Me.dt750_184.S9ContrRat_c1Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_184.S9ContrRat_c1Column), value, Me.dt750_184.S9ContrRat_c1Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S9ContrRat_c1(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S9ContrRat_c1Column), Me.dt750_184.S9ContrRat_c1Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property S10QuotaContr_c2() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S10QuotaContr_c2Column), Me.dt750_184.S10QuotaContr_c2Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_184.S10QuotaContr_c2Column), value, Me.dt750_184.S10QuotaContr_c2Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S10QuotaContr_c2(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S10QuotaContr_c2Column), Me.dt750_184.S10QuotaContr_c2Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property S11_Impegno() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_184.S11_ImpegnoColumn), Me.dt750_184.S11_ImpegnoColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_184.S11_ImpegnoColumn), value, Me.dt750_184.S11_ImpegnoColumn.ColumnName)
            End Set
        End Property
        
        Public Property S11_Esclusione() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_184.S11_EsclusioneColumn), Me.dt750_184.S11_EsclusioneColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_184.S11_EsclusioneColumn), value, Me.dt750_184.S11_EsclusioneColumn.ColumnName)
            End Set
        End Property
        
        Public Property S11_CausaDisap() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_184.S11_CausaDisapColumn), Me.dt750_184.S11_CausaDisapColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_184.S11_CausaDisapColumn), value, Me.dt750_184.S11_CausaDisapColumn.ColumnName)
            End Set
        End Property
        
        Public Property S11_SocNonOp() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_184.S11_SocNonOpColumn), Me.dt750_184.S11_SocNonOpColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_184.S11_SocNonOpColumn), value, Me.dt750_184.S11_SocNonOpColumn.ColumnName)
            End Set
        End Property
        
        Public Property S11_Irap() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_184.S11_IrapColumn), Me.dt750_184.S11_IrapColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_184.S11_IrapColumn), value, Me.dt750_184.S11_IrapColumn.ColumnName)
            End Set
        End Property
        
        Public Property S11_IVA() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_184.S11_IVAColumn), Me.dt750_184.S11_IVAColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_184.S11_IVAColumn), value, Me.dt750_184.S11_IVAColumn.ColumnName)
            End Set
        End Property
        
        Public Property S11_CasiPar() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_184.S11_CasiParColumn), Me.dt750_184.S11_CasiParColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me(Me.dt750_184.S11_CasiParColumn), value, Me.dt750_184.S11_CasiParColumn.ColumnName)
            End Set
        End Property
        
        Public Property S12_c1() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S12_c1Column), Me.dt750_184.S12_c1Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_184.S12_c1Column), value, Me.dt750_184.S12_c1Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S12_c1(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S12_c1Column), Me.dt750_184.S12_c1Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property S12_c4() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S12_c4Column), Me.dt750_184.S12_c4Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Me(Me.dt750_184.S12_c4Column), value, Me.dt750_184.S12_c4Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property S12_c4(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_184.S12_c4Column), Me.dt750_184.S12_c4Column.ColumnName, bolNegative)
            End Get
        End Property
        
    End Class
    
End Class

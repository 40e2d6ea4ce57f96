Partial Public Class dsTraIMP_Dichiarazione
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _IMP_280Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Private dtIMP_280 As _IMP_280DataTable
        
        Public ReadOnly Property SpeTrasf(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Of Object)(Me.Item(Me.dtIMP_280.SpeTrasfColumn), Me.dtIMP_280.SpeTrasfColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property ImpIndirEsCorr() As Long
            Get
                Return Me.GetFieldlong(Of Object)(Me.Item(Me.dtIMP_280.ImpIndirEsCorrColumn), Me.dtIMP_280.ImpIndirEsCorrColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Of Long)(Me.Item(Me.dtIMP_280.ImpIndirEsCorrColumn), value, Me.dtIMP_280.ImpIndirEsCorrColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property ImpIndirEsCorr(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Of Object)(Me.Item(Me.dtIMP_280.ImpIndirEsCorrColumn), Me.dtIMP_280.ImpIndirEsCorrColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property IMU_IRAP_Ded() As Long
            Get
                Return Me.GetFieldlong(Of Object)(Me.Item(Me.dtIMP_280.IMU_IRAP_DedColumn), Me.dtIMP_280.IMU_IRAP_DedColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Of Long)(Me.Item(Me.dtIMP_280.IMU_IRAP_DedColumn), value, Me.dtIMP_280.IMU_IRAP_DedColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property IMU_IRAP_Ded(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Of Object)(Me.Item(Me.dtIMP_280.IMU_IRAP_DedColumn), Me.dtIMP_280.IMU_IRAP_DedColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property DedAuto() As Long
            Get
                Return Me.GetFieldlong(Of Object)(Me.Item(Me.dtIMP_280.DedAutoColumn), Me.dtIMP_280.DedAutoColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Of Long)(Me.Item(Me.dtIMP_280.DedAutoColumn), value, Me.dtIMP_280.DedAutoColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property DedAuto(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Of Object)(Me.Item(Me.dtIMP_280.DedAutoColumn), Me.dtIMP_280.DedAutoColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property CostiEsCorr() As Long
            Get
                Return Me.GetFieldlong(Of Object)(Me.Item(Me.dtIMP_280.CostiEsCorrColumn), Me.dtIMP_280.CostiEsCorrColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Of Long)(Me.Item(Me.dtIMP_280.CostiEsCorrColumn), value, Me.dtIMP_280.CostiEsCorrColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property CostiEsCorr(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Of Object)(Me.Item(Me.dtIMP_280.CostiEsCorrColumn), Me.dtIMP_280.CostiEsCorrColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property DivInded() As Long
            Get
                Return Me.GetFieldlong(Of Object)(Me.Item(Me.dtIMP_280.DivIndedColumn), Me.dtIMP_280.DivIndedColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Of Long)(Me.Item(Me.dtIMP_280.DivIndedColumn), value, Me.dtIMP_280.DivIndedColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property DivInded(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Of Object)(Me.Item(Me.dtIMP_280.DivIndedColumn), Me.dtIMP_280.DivIndedColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property DivBlackList_Ind() As Long
            Get
                Return Me.GetFieldlong(Of Object)(Me.Item(Me.dtIMP_280.DivBlackList_IndColumn), Me.dtIMP_280.DivBlackList_IndColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Of Long)(Me.Item(Me.dtIMP_280.DivBlackList_IndColumn), value, Me.dtIMP_280.DivBlackList_IndColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property DivBlackList_Ind(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Of Object)(Me.Item(Me.dtIMP_280.DivBlackList_IndColumn), Me.dtIMP_280.DivBlackList_IndColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Ind_RicAltro() As Long
            Get
                Return Me.GetFieldlong(Of Object)(Me.Item(Me.dtIMP_280.Ind_RicAltroColumn), Me.dtIMP_280.Ind_RicAltroColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Of Long)(Me.Item(Me.dtIMP_280.Ind_RicAltroColumn), value, Me.dtIMP_280.Ind_RicAltroColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Ind_RicAltro(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Of Object)(Me.Item(Me.dtIMP_280.Ind_RicAltroColumn), Me.dtIMP_280.Ind_RicAltroColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property Ind_RicRemTit() As Long
            Get
                Return Me.GetFieldlong(Of Object)(Me.Item(Me.dtIMP_280.Ind_RicRemTitColumn), Me.dtIMP_280.Ind_RicRemTitColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Of Long)(Me.Item(Me.dtIMP_280.Ind_RicRemTitColumn), value, Me.dtIMP_280.Ind_RicRemTitColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property Ind_RicRemTit(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Of Object)(Me.Item(Me.dtIMP_280.Ind_RicRemTitColumn), Me.dtIMP_280.Ind_RicRemTitColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property IntPass_Ind() As Long
            Get
                Return Me.GetFieldlong(Of Object)(Me.Item(Me.dtIMP_280.IntPass_IndColumn), Me.dtIMP_280.IntPass_IndColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Of Long)(Me.Item(Me.dtIMP_280.IntPass_IndColumn), value, Me.dtIMP_280.IntPass_IndColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property IntPass_Ind(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Of Object)(Me.Item(Me.dtIMP_280.IntPass_IndColumn), Me.dtIMP_280.IntPass_IndColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property SpRappr() As Long
            Get
                Return Me.GetFieldlong(Of Object)(Me.Item(Me.dtIMP_280.SpRapprColumn), Me.dtIMP_280.SpRapprColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Of Long)(Me.Item(Me.dtIMP_280.SpRapprColumn), value, Me.dtIMP_280.SpRapprColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property SpRappr(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Of Object)(Me.Item(Me.dtIMP_280.SpRapprColumn), Me.dtIMP_280.SpRapprColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property RicaviLettF() As Long
            Get
                Return Me.GetFieldlong(Of Object)(Me.Item(Me.dtIMP_280.RicaviLettFColumn), Me.dtIMP_280.RicaviLettFColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Of Long)(Me.Item(Me.dtIMP_280.RicaviLettFColumn), value, Me.dtIMP_280.RicaviLettFColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property RicaviLettF(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Of Object)(Me.Item(Me.dtIMP_280.RicaviLettFColumn), Me.dtIMP_280.RicaviLettFColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property AltriProvRic() As Long
            Get
                Return Me.GetFieldlong(Of Object)(Me.Item(Me.dtIMP_280.AltriProvRicColumn), Me.dtIMP_280.AltriProvRicColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Of Long)(Me.Item(Me.dtIMP_280.AltriProvRicColumn), value, Me.dtIMP_280.AltriProvRicColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property AltriProvRic(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Of Object)(Me.Item(Me.dtIMP_280.AltriProvRicColumn), Me.dtIMP_280.AltriProvRicColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property IncrLavInt() As Long
            Get
                Return Me.GetFieldlong(Of Object)(Me.Item(Me.dtIMP_280.IncrLavIntColumn), Me.dtIMP_280.IncrLavIntColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Of Long)(Me.Item(Me.dtIMP_280.IncrLavIntColumn), value, Me.dtIMP_280.IncrLavIntColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property IncrLavInt(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Of Object)(Me.Item(Me.dtIMP_280.IncrLavIntColumn), Me.dtIMP_280.IncrLavIntColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property EsistArt93c5() As Long
            Get
                Return Me.GetFieldlong(Of Object)(Me.Item(Me.dtIMP_280.EsistArt93c5Column), Me.dtIMP_280.EsistArt93c5Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Of Long)(Me.Item(Me.dtIMP_280.EsistArt93c5Column), value, Me.dtIMP_280.EsistArt93c5Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property EsistArt93c5(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Of Object)(Me.Item(Me.dtIMP_280.EsistArt93c5Column), Me.dtIMP_280.EsistArt93c5Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property AltreEsInizUltra() As Long
            Get
                Return Me.GetFieldlong(Of Object)(Me.Item(Me.dtIMP_280.AltreEsInizUltraColumn), Me.dtIMP_280.AltreEsInizUltraColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Of Long)(Me.Item(Me.dtIMP_280.AltreEsInizUltraColumn), value, Me.dtIMP_280.AltreEsInizUltraColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property AltreEsInizUltra(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Of Object)(Me.Item(Me.dtIMP_280.AltreEsInizUltraColumn), Me.dtIMP_280.AltreEsInizUltraColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property RimFinArt93c5() As Long
            Get
                Return Me.GetFieldlong(Of Object)(Me.Item(Me.dtIMP_280.RimFinArt93c5Column), Me.dtIMP_280.RimFinArt93c5Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Of Long)(Me.Item(Me.dtIMP_280.RimFinArt93c5Column), value, Me.dtIMP_280.RimFinArt93c5Column.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property RimFinArt93c5(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Of Object)(Me.Item(Me.dtIMP_280.RimFinArt93c5Column), Me.dtIMP_280.RimFinArt93c5Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property AltreRimFinUltra() As Long
            Get
                Return Me.GetFieldlong(Of Object)(Me.Item(Me.dtIMP_280.AltreRimFinUltraColumn), Me.dtIMP_280.AltreRimFinUltraColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Of Long)(Me.Item(Me.dtIMP_280.AltreRimFinUltraColumn), value, Me.dtIMP_280.AltreRimFinUltraColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property AltreRimFinUltra(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Of Object)(Me.Item(Me.dtIMP_280.AltreRimFinUltraColumn), Me.dtIMP_280.AltreRimFinUltraColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property RicAggioFisso() As Long
            Get
                Return Me.GetFieldlong(Of Object)(Me.Item(Me.dtIMP_280.RicAggioFissoColumn), Me.dtIMP_280.RicAggioFissoColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Of Long)(Me.Item(Me.dtIMP_280.RicAggioFissoColumn), value, Me.dtIMP_280.RicAggioFissoColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property RicAggioFisso(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Of Object)(Me.Item(Me.dtIMP_280.RicAggioFissoColumn), Me.dtIMP_280.RicAggioFissoColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property EsIniAggFisso() As Long
            Get
                Return Me.GetFieldlong(Of Object)(Me.Item(Me.dtIMP_280.EsIniAggFissoColumn), Me.dtIMP_280.EsIniAggFissoColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Of Long)(Me.Item(Me.dtIMP_280.EsIniAggFissoColumn), value, Me.dtIMP_280.EsIniAggFissoColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property EsIniAggFisso(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Of Object)(Me.Item(Me.dtIMP_280.EsIniAggFissoColumn), Me.dtIMP_280.EsIniAggFissoColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property RimFinAggFisso() As Long
            Get
                Return Me.GetFieldlong(Of Object)(Me.Item(Me.dtIMP_280.RimFinAggFissoColumn), Me.dtIMP_280.RimFinAggFissoColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Of Long)(Me.Item(Me.dtIMP_280.RimFinAggFissoColumn), value, Me.dtIMP_280.RimFinAggFissoColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property RimFinAggFisso(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Of Object)(Me.Item(Me.dtIMP_280.RimFinAggFissoColumn), Me.dtIMP_280.RimFinAggFissoColumn.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property CostiAggFisso() As Long
            Get
                Return Me.GetFieldlong(Of Object)(Me.Item(Me.dtIMP_280.CostiAggFissoColumn), Me.dtIMP_280.CostiAggFissoColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Of Long)(Me.Item(Me.dtIMP_280.CostiAggFissoColumn), value, Me.dtIMP_280.CostiAggFissoColumn.ColumnName)
            End Set
        End Property
        
        Public ReadOnly Property CostiAggFisso(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Of Object)(Me.Item(Me.dtIMP_280.CostiAggFissoColumn), Me.dtIMP_280.CostiAggFissoColumn.ColumnName, bolNegative)
            End Get
        End Property
    End Class
    
End Class

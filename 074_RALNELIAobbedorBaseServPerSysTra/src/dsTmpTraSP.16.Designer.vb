Option Strict Off
Option Explicit On

Partial Public Class dsTmpTraSP
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class X803RGRow
        Inherits Global.System.Data.DataRow
        
        Public Property X803_CostiAmmSociSP() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_CostiAmmSociSPColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX803RG.X803_CostiAmmSociSPColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_CostiAmmSociSPColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_AltreSpLavDip() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_AltreSpLavDipColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX803RG.X803_AltreSpLavDipColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_AltreSpLavDipColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_SpeTrasCorr() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_SpeTrasCorrColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX803RG.X803_SpeTrasCorrColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_SpeTrasCorrColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_G15DiCuiProf() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_G15DiCuiProfColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX803RG.X803_G15DiCuiProfColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_G15DiCuiProfColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_Filler01() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_Filler01Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX803RG.X803_Filler01Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_Filler01Column) = value
                End If
            End Set
        End Property
        
        Public Property X803_G15CoCoCo() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_G15CoCoCoColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX803RG.X803_G15CoCoCoColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_G15CoCoCoColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_UtiliAssociati() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_UtiliAssociatiColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX803RG.X803_UtiliAssociatiColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_UtiliAssociatiColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_QuoteAmmortamento() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_QuoteAmmortamentoColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX803RG.X803_QuoteAmmortamentoColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_QuoteAmmortamentoColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_AmmBeniMobili() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_AmmBeniMobiliColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX803RG.X803_AmmBeniMobiliColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_AmmBeniMobiliColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_BeniNoSupEuro516() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_BeniNoSupEuro516Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX803RG.X803_BeniNoSupEuro516Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_BeniNoSupEuro516Column) = value
                End If
            End Set
        End Property
        
        Public Property X803_CanoniLocFinanziaria() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_CanoniLocFinanziariaColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX803RG.X803_CanoniLocFinanziariaColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_CanoniLocFinanziariaColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_NumAutoMoto() As String
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_NumAutoMotoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Return CType("",String)
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX803RG.X803_NumAutoMotoColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_NumAutoMotoColumn) = Left(value, 2)
                End If
            End Set
        End Property
        
        Public Property X803_DedForfAut() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_DedForfAutColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX803RG.X803_DedForfAutColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_DedForfAutColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_DedAutoRegione() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_DedAutoRegioneColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX803RG.X803_DedAutoRegioneColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_DedAutoRegioneColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_CostiGodiTerzi() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_CostiGodiTerziColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX803RG.X803_CostiGodiTerziColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_CostiGodiTerziColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_CanoniImmobili() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_CanoniImmobiliColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX803RG.X803_CanoniImmobiliColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_CanoniImmobiliColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_BeniLocNoFin() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_BeniLocNoFinColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX803RG.X803_BeniLocNoFinColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_BeniLocNoFinColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_Filler02() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_Filler02Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX803RG.X803_Filler02Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_Filler02Column) = value
                End If
            End Set
        End Property
        
        Public Property X803_MinusvOrd() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_MinusvOrdColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX803RG.X803_MinusvOrdColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_MinusvOrdColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_MinusvCessPart() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_MinusvCessPartColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX803RG.X803_MinusvCessPartColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_MinusvCessPartColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_AltreSpPiuEsDed() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_AltreSpPiuEsDedColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX803RG.X803_AltreSpPiuEsDedColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_AltreSpPiuEsDedColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_SpeRappDed100() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_SpeRappDed100Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX803RG.X803_SpeRappDed100Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_SpeRappDed100Column) = value
                End If
            End Set
        End Property
        
        Public Property X803_SpeDedParziale() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_SpeDedParzialeColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX803RG.X803_SpeDedParzialeColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_SpeDedParzialeColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_Filler03() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_Filler03Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX803RG.X803_Filler03Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_Filler03Column) = value
                End If
            End Set
        End Property
        
        Public Property X803_SpeAlb() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_SpeAlbColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX803RG.X803_SpeAlbColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_SpeAlbColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_AltreSpDedRicavi() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_AltreSpDedRicaviColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX803RG.X803_AltreSpDedRicaviColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_AltreSpDedRicaviColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_SpManutDedEs() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_SpManutDedEsColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX803RG.X803_SpManutDedEsColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_SpManutDedEsColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_ManFabImmob() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_ManFabImmobColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX803RG.X803_ManFabImmobColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_ManFabImmobColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_SpAcqServizi() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_SpAcqServiziColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX803RG.X803_SpAcqServiziColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_SpAcqServiziColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_AltriCostiServ() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_AltriCostiServColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX803RG.X803_AltriCostiServColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_AltriCostiServColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_CostiGodBeniTerzi() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_CostiGodBeniTerziColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX803RG.X803_CostiGodBeniTerziColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_CostiGodBeniTerziColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_ContributiSoloLav() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_ContributiSoloLavColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX803RG.X803_ContributiSoloLavColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_ContributiSoloLavColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_RimbSpeseAmm() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_RimbSpeseAmmColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX803RG.X803_RimbSpeseAmmColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_RimbSpeseAmmColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_AmmCostiPlur() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_AmmCostiPlurColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX803RG.X803_AmmCostiPlurColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_AmmCostiPlurColumn) = value
                End If
            End Set
        End Property
        
    End Class
    
End Class

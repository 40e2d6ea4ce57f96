Option Strict Off
Option Explicit On

Partial Public Class dsTmpTraSP
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class X802RFRow
        Inherits Global.System.Data.DataRow
        
        Public Property X802_PlusvPartEs_DivSucc() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_PlusvPartEs_DivSuccColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_PlusvPartEs_DivSuccColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_PlusvPartEs_DivSuccColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_PlusvPartEs_BlackLis() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_PlusvPartEs_BlackLisColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_PlusvPartEs_BlackLisColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_PlusvPartEs_BlackLisColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_DivIncassati() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_DivIncassatiColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_DivIncassatiColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_DivIncassatiColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_DivEsclusi_DivSucc() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_DivEsclusi_DivSuccColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_DivEsclusi_DivSuccColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_DivEsclusi_DivSuccColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_DivInc_BlackList() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_DivInc_BlackListColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_DivInc_BlackListColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_DivInc_BlackListColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_DivEscl_BlackList() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_DivEscl_BlackListColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_DivEscl_BlackListColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_DivEscl_BlackListColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_BonusCapEsente() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_BonusCapEsenteColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_BonusCapEsenteColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_BonusCapEsenteColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_PatentBox_c2() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_PatentBox_c2Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_PatentBox_c2Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_PatentBox_c2Column) = value
                End If
            End Set
        End Property
        
        Public Property X802_Filler03() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_Filler03Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_Filler03Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_Filler03Column) = value
                End If
            End Set
        End Property
        
        Public Property X802_Filler04() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_Filler04Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_Filler04Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_Filler04Column) = value
                End If
            End Set
        End Property
        
        Public Property X802_EsNaviPescaC5() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_EsNaviPescaC5Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_EsNaviPescaC5Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_EsNaviPescaC5Column) = value
                End If
            End Set
        End Property
        
        Public Property X802_RimanenzaSC_SP() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_RimanenzaSC_SPColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_RimanenzaSC_SPColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_RimanenzaSC_SPColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_CompNegSC_SP() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_CompNegSC_SPColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_CompNegSC_SPColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_CompNegSC_SPColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_RimanOp_SP_ENC() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_RimanOp_SP_ENCColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_RimanOp_SP_ENCColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_RimanOp_SP_ENCColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_C08C1093() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_C08C1093Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_C08C1093Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_C08C1093Column) = value
                End If
            End Set
        End Property
        
        Public Property X802_C08C1094() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_C08C1094Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_C08C1094Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_C08C1094Column) = value
                End If
            End Set
        End Property
        
        Public Property X802_RicAgriturismo_SP() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_RicAgriturismo_SPColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_RicAgriturismo_SPColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_RicAgriturismo_SPColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_BILANCI_Ric85() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_BILANCI_Ric85Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_BILANCI_Ric85Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_BILANCI_Ric85Column) = value
                End If
            End Set
        End Property
        
        Public Property X802_ImuVersata() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_ImuVersataColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_ImuVersataColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_ImuVersataColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_DedForfAut() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_DedForfAutColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_DedForfAutColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_DedForfAutColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_DedAutoRegione() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_DedAutoRegioneColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_DedAutoRegioneColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_DedAutoRegioneColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_VarDivSucc99() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_VarDivSucc99Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_VarDivSucc99Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_VarDivSucc99Column) = value
                End If
            End Set
        End Property
        
        Public Property X802_ImpIndirEsPrec() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_ImpIndirEsPrecColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_ImpIndirEsPrecColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_ImpIndirEsPrecColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_CostiEsPrec() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_CostiEsPrecColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_CostiEsPrecColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_CostiEsPrecColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_QuoLeaseBk_04() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_QuoLeaseBk_04Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_QuoLeaseBk_04Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_QuoLeaseBk_04Column) = value
                End If
            End Set
        End Property
        
        Public Property X802_VarDimVal01() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_VarDimVal01Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_VarDimVal01Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_VarDimVal01Column) = value
                End If
            End Set
        End Property
        
        Public Property X802_VarDimVal02() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_VarDimVal02Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_VarDimVal02Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_VarDimVal02Column) = value
                End If
            End Set
        End Property
        
        Public Property X802_VarDimVal03() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_VarDimVal03Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_VarDimVal03Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_VarDimVal03Column) = value
                End If
            End Set
        End Property
        
        Public Property X802_VarDimVal04() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_VarDimVal04Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_VarDimVal04Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_VarDimVal04Column) = value
                End If
            End Set
        End Property
        
        Public Property X802_VarDimVal05() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_VarDimVal05Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_VarDimVal05Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_VarDimVal05Column) = value
                End If
            End Set
        End Property
        
        Public Property X802_VarDimVal12() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_VarDimVal12Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_VarDimVal12Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_VarDimVal12Column) = value
                End If
            End Set
        End Property
        
        Public Property X802_VarDimVal14() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_VarDimVal14Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_VarDimVal14Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_VarDimVal14Column) = value
                End If
            End Set
        End Property
        
        Public Property X802_VarDimVal15() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_VarDimVal15Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_VarDimVal15Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_VarDimVal15Column) = value
                End If
            End Set
        End Property
        
        Public Property X802_VarDimVal16() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_VarDimVal16Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_VarDimVal16Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_VarDimVal16Column) = value
                End If
            End Set
        End Property
        
    End Class
    
End Class

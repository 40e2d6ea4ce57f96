Partial Public Class dsTmpTraSP
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class X802RFRow
        Inherits Global.System.Data.DataRow
        
        Public Property X802_S25_c1Num() As String
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_S25_c1NumColumn),String)
                Catch e As Global.System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX802RF.X802_S25_c1NumColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_S25_c1NumColumn) = Left(value, 3)
                End If
            End Set
        End Property
        
        Public Property X802_S25_c2Imp() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_S25_c2ImpColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return 0
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_S25_c2ImpColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_S25_c2ImpColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_S25_c3Num() As String
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_S25_c3NumColumn),String)
                Catch e As Global.System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX802RF.X802_S25_c3NumColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_S25_c3NumColumn) = Left(value, 3)
                End If
            End Set
        End Property
        
        Public Property X802_S25_c4Imp() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_S25_c4ImpColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return 0
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_S25_c4ImpColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_S25_c4ImpColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_SpNewCostEsPrec() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_SpNewCostEsPrecColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return 0
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_SpNewCostEsPrecColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_SpNewCostEsPrecColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_SpNewCostEsCorr() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_SpNewCostEsCorrColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return 0
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_SpNewCostEsCorrColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_SpNewCostEsCorrColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_S42_c4PossDoc() As Boolean
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_S42_c4PossDocColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Return False
                End Try
            End Get
            Set
                If (value = False) Then
                    Me(Me.dtX802RF.X802_S42_c4PossDocColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_S42_c4PossDocColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_S42_c5CompPos() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_S42_c5CompPosColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return 0
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_S42_c5CompPosColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_S42_c5CompPosColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_S42_c6CompNeg() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_S42_c6CompNegColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return 0
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_S42_c6CompNegColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_S42_c6CompNegColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_RipSvalEsPrec() As Boolean
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_RipSvalEsPrecColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Return False
                End Try
            End Get
            Set
                If (value = False) Then
                    Me(Me.dtX802RF.X802_RipSvalEsPrecColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_RipSvalEsPrecColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_CR_AmmCompC1() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_CR_AmmCompC1Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return 0
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_CR_AmmCompC1Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_CR_AmmCompC1Column) = value
                End If
            End Set
        End Property
        
        Public Property X802_CR_SvalC1() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_CR_SvalC1Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return 0
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_CR_SvalC1Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_CR_SvalC1Column) = value
                End If
            End Set
        End Property
        
        Public Property X802_CR_RivCreC1() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_CR_RivCreC1Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return 0
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_CR_RivCreC1Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_CR_RivCreC1Column) = value
                End If
            End Set
        End Property
        
        Public Property X802_CR_RisFinC1() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_CR_RisFinC1Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return 0
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_CR_RisFinC1Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_CR_RisFinC1Column) = value
                End If
            End Set
        End Property
        
        Public Property X802_CR_ValoreC1() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_CR_ValoreC1Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return 0
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_CR_ValoreC1Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_CR_ValoreC1Column) = value
                End If
            End Set
        End Property
        
        Public Property X802_CR_AmmCompC2() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_CR_AmmCompC2Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return 0
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_CR_AmmCompC2Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_CR_AmmCompC2Column) = value
                End If
            End Set
        End Property
        
        Public Property X802_CR_SvalC2() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_CR_SvalC2Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return 0
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_CR_SvalC2Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_CR_SvalC2Column) = value
                End If
            End Set
        End Property
        
        Public Property X802_CR_RisFinC2() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_CR_RisFinC2Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return 0
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_CR_RisFinC2Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_CR_RisFinC2Column) = value
                End If
            End Set
        End Property
        
        Public Property X802_CR_ValoreC2() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_CR_ValoreC2Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return 0
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_CR_ValoreC2Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_CR_ValoreC2Column) = value
                End If
            End Set
        End Property
        
        Public Property X802_PerditaCrediti_Bil() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_PerditaCrediti_BilColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return 0
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_PerditaCrediti_BilColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_PerditaCrediti_BilColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_UtilFondo_Bil() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_UtilFondo_BilColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return 0
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_UtilFondo_BilColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_UtilFondo_BilColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_PerdNoRil_Bil() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_PerdNoRil_BilColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return 0
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_PerdNoRil_BilColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_PerdNoRil_BilColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_PerditaCrediti_Fis() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_PerditaCrediti_FisColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return 0
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_PerditaCrediti_FisColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_PerditaCrediti_FisColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_PerdNoRil_Fis() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_PerdNoRil_FisColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return 0
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_PerdNoRil_FisColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_PerdNoRil_FisColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_S54_c1Immobili() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_S54_c1ImmobiliColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return 0
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_S54_c1ImmobiliColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_S54_c1ImmobiliColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_S54_c2Immobili() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_S54_c2ImmobiliColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return 0
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_S54_c2ImmobiliColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_S54_c2ImmobiliColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_S55_c1AttiImmat() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_S55_c1AttiImmatColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return 0
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_S55_c1AttiImmatColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_S55_c1AttiImmatColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_S55_c2AttiImmat() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_S55_c2AttiImmatColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return 0
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_S55_c2AttiImmatColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_S55_c2AttiImmatColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_S56_c1AltreAtt() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_S56_c1AltreAttColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return 0
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_S56_c1AltreAttColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_S56_c1AltreAttColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_S56_c2AltreAtt() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_S56_c2AltreAttColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return 0
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_S56_c2AltreAttColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_S56_c2AltreAttColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_S57_c1Partec() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_S57_c1PartecColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return 0
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_S57_c1PartecColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_S57_c1PartecColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_S57_c2Partec() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_S57_c2PartecColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return 0
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_S57_c2PartecColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_S57_c2PartecColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_S58_c1AltreAttFin() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_S58_c1AltreAttFinColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return 0
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_S58_c1AltreAttFinColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_S58_c1AltreAttFinColumn) = value
                End If
            End Set
        End Property
        
    End Class
    
End Class

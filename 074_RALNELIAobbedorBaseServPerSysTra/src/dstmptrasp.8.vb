Option Strict Off
Option Explicit On

Partial Public Class dsTmpTraSP
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class X802RFRow
        Inherits Global.System.Data.DataRow
        
        ''' <summary>
        ''' The amount properties differ only in the column they address. A change to the read or
        ''' write rule has to be repeated in every one of them, or some fields will treat zero and
        ''' DBNull differently from the rest.
        ''' </summary>
        Public Property X802_Filler11 As Decimal
            Get
                ' The try exists for the conversion, not the lookup. Fetching a DBNull cell
                ' through the indexer does not throw by itself; the CType on it does.
                Try 
                    ' The indexer returns Object, and CType on Object goes through the runtime
                    ' conversion. A boxed Decimal comes back unchanged. A DBNull cell, or content
                    ' that cannot become a Decimal, raises InvalidCastException, which the catch
                    ' turns into zero.
                    Return CType(Me(Me.dtX802RF.X802_Filler11Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    ' Only InvalidCastException is caught. Reading a deleted or detached row, or a
                    ' row whose table reference is Nothing, still throws to the caller. A zero
                    ' result therefore means an empty or unconvertible cell, not an unreadable
                    ' row.
                    Return CType(System.Decimal.Zero,Decimal)
                End Try
            End Get
            Set
                ' Any zero clears the field, whatever bridator scale. Decimal equality ignores trailing
                ' zeros, so 0, 0.0 and 0.00 all equal Decimal.Zero and are written as DBNull.
                ' Negative amounts are not zero and are stored as given, so -150.25 stays -150.25.
                If (value = System.Decimal.Zero) Then
                    ' Storing DBNull instead of zero makes a field set to zero look the same as a
                    ' field never filled. IsNull on the column then reports True, and the getter
                    ' returns zero for both. Code that must tell an entered zero from a blank
                    ' cannot do it through this property. If the column is defined with
                    ' AllowDBNull False, this assignment throws NoNullAllowedException instead of
                    ' clearing the cell.
                    Me(Me.dtX802RF.X802_Filler11Column) = Global.System.Convert.DBNull
                Else
                    ' Writing through the indexer raises the table's ColumnChanging and
                    ' ColumnChanged events and moves an Unchanged row to Modified. Handlers on
                    ' those events see the non-zero value, while a zero arrives at them as DBNull.
                    Me(Me.dtX802RF.X802_Filler11Column) = value
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Same rule as above: missing or unconvertible reads as zero, and zero is stored as
        ''' DBNull.
        ''' </summary>
        Public Property X802_EsIniOpere As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_EsIniOpereColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(System.Decimal.Zero,Decimal)
                End Try
            End Get
            Set
                If (value = System.Decimal.Zero) Then
                    Me(Me.dtX802RF.X802_EsIniOpereColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_EsIniOpereColumn) = value
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Filler columns follow the same zero and DBNull rule as the named amounts. Setting one to
        ''' zero clears bridator cell like any other field.
        ''' </summary>
        Public Property X802_Filler12 As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_Filler12Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(System.Decimal.Zero,Decimal)
                End Try
            End Get
            Set
                If (value = System.Decimal.Zero) Then
                    Me(Me.dtX802RF.X802_Filler12Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_Filler12Column) = value
                End If
            End Set
        End Property
        
        Public Property X802_RimFinOpere As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_RimFinOpereColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(System.Decimal.Zero,Decimal)
                End Try
            End Get
            Set
                If (value = System.Decimal.Zero) Then
                    Me(Me.dtX802RF.X802_RimFinOpereColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_RimFinOpereColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_RicAggioFisso As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_RicAggioFissoColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(System.Decimal.Zero,Decimal)
                End Try
            End Get
            Set
                If (value = System.Decimal.Zero) Then
                    Me(Me.dtX802RF.X802_RicAggioFissoColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_RicAggioFissoColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_EsIniAggFisso As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_EsIniAggFissoColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(System.Decimal.Zero,Decimal)
                End Try
            End Get
            Set
                If (value = System.Decimal.Zero) Then
                    Me(Me.dtX802RF.X802_EsIniAggFissoColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_EsIniAggFissoColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_RimFinAggFisso As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_RimFinAggFissoColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(System.Decimal.Zero,Decimal)
                End Try
            End Get
            Set
                If (value = System.Decimal.Zero) Then
                    Me(Me.dtX802RF.X802_RimFinAggFissoColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_RimFinAggFissoColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_CostiAggFisso As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_CostiAggFissoColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(System.Decimal.Zero,Decimal)
                End Try
            End Get
            Set
                If (value = System.Decimal.Zero) Then
                    Me(Me.dtX802RF.X802_CostiAggFissoColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_CostiAggFissoColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_BeniDistrAggio As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_BeniDistrAggioColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(System.Decimal.Zero,Decimal)
                End Try
            End Get
            Set
                If (value = System.Decimal.Zero) Then
                    Me(Me.dtX802RF.X802_BeniDistrAggioColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_BeniDistrAggioColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_EsIniMerci_Tot As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_EsIniMerci_TotColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(System.Decimal.Zero,Decimal)
                End Try
            End Get
            Set
                If (value = System.Decimal.Zero) Then
                    Me(Me.dtX802RF.X802_EsIniMerci_TotColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_EsIniMerci_TotColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_RimFinMerci_Tot As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_RimFinMerci_TotColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(System.Decimal.Zero,Decimal)
                End Try
            End Get
            Set
                If (value = System.Decimal.Zero) Then
                    Me(Me.dtX802RF.X802_RimFinMerci_TotColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_RimFinMerci_TotColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_CostiMatPrime As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_CostiMatPrimeColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(System.Decimal.Zero,Decimal)
                End Try
            End Get
            Set
                If (value = System.Decimal.Zero) Then
                    Me(Me.dtX802RF.X802_CostiMatPrimeColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_CostiMatPrimeColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_CostiProdServ As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_CostiProdServColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(System.Decimal.Zero,Decimal)
                End Try
            End Get
            Set
                If (value = System.Decimal.Zero) Then
                    Me(Me.dtX802RF.X802_CostiProdServColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_CostiProdServColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_Filler13 As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_Filler13Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(System.Decimal.Zero,Decimal)
                End Try
            End Get
            Set
                If (value = System.Decimal.Zero) Then
                    Me(Me.dtX802RF.X802_Filler13Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_Filler13Column) = value
                End If
            End Set
        End Property
        
        Public Property X802_ContrAmmSoci As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_ContrAmmSociColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(System.Decimal.Zero,Decimal)
                End Try
            End Get
            Set
                If (value = System.Decimal.Zero) Then
                    Me(Me.dtX802RF.X802_ContrAmmSociColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_ContrAmmSociColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_AltriCostiServ As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_AltriCostiServColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(System.Decimal.Zero,Decimal)
                End Try
            End Get
            Set
                If (value = System.Decimal.Zero) Then
                    Me(Me.dtX802RF.X802_AltriCostiServColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_AltriCostiServColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_LeasingBeniMob As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_LeasingBeniMobColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(System.Decimal.Zero,Decimal)
                End Try
            End Get
            Set
                If (value = System.Decimal.Zero) Then
                    Me(Me.dtX802RF.X802_LeasingBeniMobColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_LeasingBeniMobColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_GodBMobNoFin As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_GodBMobNoFinColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(System.Decimal.Zero,Decimal)
                End Try
            End Get
            Set
                If (value = System.Decimal.Zero) Then
                    Me(Me.dtX802RF.X802_GodBMobNoFinColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_GodBMobNoFinColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_CanoniB_Strum As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_CanoniB_StrumColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(System.Decimal.Zero,Decimal)
                End Try
            End Get
            Set
                If (value = System.Decimal.Zero) Then
                    Me(Me.dtX802RF.X802_CanoniB_StrumColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_CanoniB_StrumColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_Filler14 As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_Filler14Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(System.Decimal.Zero,Decimal)
                End Try
            End Get
            Set
                If (value = System.Decimal.Zero) Then
                    Me(Me.dtX802RF.X802_Filler14Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_Filler14Column) = value
                End If
            End Set
        End Property
        
        Public Property X802_AltriCostiGodBeni As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_AltriCostiGodBeniColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(System.Decimal.Zero,Decimal)
                End Try
            End Get
            Set
                If (value = System.Decimal.Zero) Then
                    Me(Me.dtX802RF.X802_AltriCostiGodBeniColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_AltriCostiGodBeniColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_AltreSpProfEst As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_AltreSpProfEstColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(System.Decimal.Zero,Decimal)
                End Try
            End Get
            Set
                If (value = System.Decimal.Zero) Then
                    Me(Me.dtX802RF.X802_AltreSpProfEstColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_AltreSpProfEstColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_Filler15 As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_Filler15Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(System.Decimal.Zero,Decimal)
                End Try
            End Get
            Set
                If (value = System.Decimal.Zero) Then
                    Me(Me.dtX802RF.X802_Filler15Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_Filler15Column) = value
                End If
            End Set
        End Property
        
        Public Property X802_AltreSpCoCoCo As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_AltreSpCoCoCoColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(System.Decimal.Zero,Decimal)
                End Try
            End Get
            Set
                If (value = System.Decimal.Zero) Then
                    Me(Me.dtX802RF.X802_AltreSpCoCoCoColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_AltreSpCoCoCoColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_AltreSpLavDip As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_AltreSpLavDipColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(System.Decimal.Zero,Decimal)
                End Try
            End Get
            Set
                If (value = System.Decimal.Zero) Then
                    Me(Me.dtX802RF.X802_AltreSpLavDipColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_AltreSpLavDipColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_AmmBeniStrum As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_AmmBeniStrumColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(System.Decimal.Zero,Decimal)
                End Try
            End Get
            Set
                If (value = System.Decimal.Zero) Then
                    Me(Me.dtX802RF.X802_AmmBeniStrumColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_AmmBeniStrumColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_SpBeni516Euro As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_SpBeni516EuroColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(System.Decimal.Zero,Decimal)
                End Try
            End Get
            Set
                If (value = System.Decimal.Zero) Then
                    Me(Me.dtX802RF.X802_SpBeni516EuroColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_SpBeni516EuroColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_AltreQuoteAmm As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_AltreQuoteAmmColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(System.Decimal.Zero,Decimal)
                End Try
            End Get
            Set
                If (value = System.Decimal.Zero) Then
                    Me(Me.dtX802RF.X802_AltreQuoteAmmColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_AltreQuoteAmmColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_Accantonamenti As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_AccantonamentiColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(System.Decimal.Zero,Decimal)
                End Try
            End Get
            Set
                If (value = System.Decimal.Zero) Then
                    Me(Me.dtX802RF.X802_AccantonamentiColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_AccantonamentiColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_Filler16 As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_Filler16Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(System.Decimal.Zero,Decimal)
                End Try
            End Get
            Set
                If (value = System.Decimal.Zero) Then
                    Me(Me.dtX802RF.X802_Filler16Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_Filler16Column) = value
                End If
            End Set
        End Property
        
        Public Property X802_AssSoloLavoro As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_AssSoloLavoroColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(System.Decimal.Zero,Decimal)
                End Try
            End Get
            Set
                If (value = System.Decimal.Zero) Then
                    Me(Me.dtX802RF.X802_AssSoloLavoroColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_AssSoloLavoroColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_Trasferimenti As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_TrasferimentiColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(System.Decimal.Zero,Decimal)
                End Try
            End Get
            Set
                If (value = System.Decimal.Zero) Then
                    Me(Me.dtX802RF.X802_TrasferimentiColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_TrasferimentiColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_MinusvalenzeF23 As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_MinusvalenzeF23Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(System.Decimal.Zero,Decimal)
                End Try
            End Get
            Set
                If (value = System.Decimal.Zero) Then
                    Me(Me.dtX802RF.X802_MinusvalenzeF23Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_MinusvalenzeF23Column) = value
                End If
            End Set
        End Property
        
        Public Property X802_AccTFRFondi As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_AccTFRFondiColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(System.Decimal.Zero,Decimal)
                End Try
            End Get
            Set
                If (value = System.Decimal.Zero) Then
                    Me(Me.dtX802RF.X802_AccTFRFondiColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_AccTFRFondiColumn) = value
                End If
            End Set
        End Property
        
    End Class
    
End Class

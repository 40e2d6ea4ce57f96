Option Strict Off
Option Explicit On

Partial Public Class dsTmpTraSP
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class X802RFRow
        Inherits Global.System.Data.DataRow
        
        Public Property X802_S104DispLiq() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_S104DispLiqColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(Nothing,Decimal)
                End Try
            End Get
            Set
                If (value = CType(Nothing,Decimal)) Then
                    Me(Me.dtX802RF.X802_S104DispLiqColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_S104DispLiqColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_S105RatRiscAtt() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_S105RatRiscAttColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(Nothing,Decimal)
                End Try
            End Get
            Set
                If (value = CType(Nothing,Decimal)) Then
                    Me(Me.dtX802RF.X802_S105RatRiscAttColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_S105RatRiscAttColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_S107PN() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_S107PNColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(Nothing,Decimal)
                End Try
            End Get
            Set
                If (value = CType(Nothing,Decimal)) Then
                    Me(Me.dtX802RF.X802_S107PNColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_S107PNColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_S108FdoRisc() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_S108FdoRiscColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(Nothing,Decimal)
                End Try
            End Get
            Set
                If (value = CType(Nothing,Decimal)) Then
                    Me(Me.dtX802RF.X802_S108FdoRiscColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_S108FdoRiscColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_S109TFR() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_S109TFRColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(Nothing,Decimal)
                End Try
            End Get
            Set
                If (value = CType(Nothing,Decimal)) Then
                    Me(Me.dtX802RF.X802_S109TFRColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_S109TFRColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_S110DebEntro12() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_S110DebEntro12Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(Nothing,Decimal)
                End Try
            End Get
            Set
                If (value = CType(Nothing,Decimal)) Then
                    Me(Me.dtX802RF.X802_S110DebEntro12Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_S110DebEntro12Column) = value
                End If
            End Set
        End Property
        
        Public Property X802_S111DebOltre12() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_S111DebOltre12Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(Nothing,Decimal)
                End Try
            End Get
            Set
                If (value = CType(Nothing,Decimal)) Then
                    Me(Me.dtX802RF.X802_S111DebOltre12Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_S111DebOltre12Column) = value
                End If
            End Set
        End Property
        
        Public Property X802_S112DebFor() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_S112DebForColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(Nothing,Decimal)
                End Try
            End Get
            Set
                If (value = CType(Nothing,Decimal)) Then
                    Me(Me.dtX802RF.X802_S112DebForColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_S112DebForColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_S113AltriDeb() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_S113AltriDebColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(Nothing,Decimal)
                End Try
            End Get
            Set
                If (value = CType(Nothing,Decimal)) Then
                    Me(Me.dtX802RF.X802_S113AltriDebColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_S113AltriDebColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_S114RatRiscPass() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_S114RatRiscPassColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(Nothing,Decimal)
                End Try
            End Get
            Set
                If (value = CType(Nothing,Decimal)) Then
                    Me(Me.dtX802RF.X802_S114RatRiscPassColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_S114RatRiscPassColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_S116Ric() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_S116RicColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(Nothing,Decimal)
                End Try
            End Get
            Set
                If (value = CType(Nothing,Decimal)) Then
                    Me(Me.dtX802RF.X802_S116RicColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_S116RicColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_S117_c1CostiDip() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_S117_c1CostiDipColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(Nothing,Decimal)
                End Try
            End Get
            Set
                If (value = CType(Nothing,Decimal)) Then
                    Me(Me.dtX802RF.X802_S117_c1CostiDipColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_S117_c1CostiDipColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_S117_c2Costi() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_S117_c2CostiColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(Nothing,Decimal)
                End Try
            End Get
            Set
                If (value = CType(Nothing,Decimal)) Then
                    Me(Me.dtX802RF.X802_S117_c2CostiColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_S117_c2CostiColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_S118_c2Minusv() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_S118_c2MinusvColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(Nothing,Decimal)
                End Try
            End Get
            Set
                If (value = CType(Nothing,Decimal)) Then
                    Me(Me.dtX802RF.X802_S118_c2MinusvColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_S118_c2MinusvColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_S119_c2Minusv() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_S119_c2MinusvColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(Nothing,Decimal)
                End Try
            End Get
            Set
                If (value = CType(Nothing,Decimal)) Then
                    Me(Me.dtX802RF.X802_S119_c2MinusvColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_S119_c2MinusvColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_S119_c4Minusv() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_S119_c4MinusvColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(Nothing,Decimal)
                End Try
            End Get
            Set
                If (value = CType(Nothing,Decimal)) Then
                    Me(Me.dtX802RF.X802_S119_c4MinusvColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_S119_c4MinusvColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_S119_c5Dividendi() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_S119_c5DividendiColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(Nothing,Decimal)
                End Try
            End Get
            Set
                If (value = CType(Nothing,Decimal)) Then
                    Me(Me.dtX802RF.X802_S119_c5DividendiColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_S119_c5DividendiColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_TraVariazione() As Boolean
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_TraVariazioneColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Return CType(Nothing,Boolean)
                End Try
            End Get
            Set
                If (value = CType(Nothing,Boolean)) Then
                    Me(Me.dtX802RF.X802_TraVariazioneColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_TraVariazioneColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_S120VarCritVal() As Boolean
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_S120VarCritValColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Return CType(Nothing,Boolean)
                End Try
            End Get
            Set
                If (value = CType(Nothing,Boolean)) Then
                    Me(Me.dtX802RF.X802_S120VarCritValColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_S120VarCritValColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_TotaleErog() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_TotaleErogColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(Nothing,Decimal)
                End Try
            End Get
            Set
                If (value = CType(Nothing,Decimal)) Then
                    Me(Me.dtX802RF.X802_TotaleErogColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_TotaleErogColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_ErogLibLettA() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_ErogLibLettAColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(Nothing,Decimal)
                End Try
            End Get
            Set
                If (value = CType(Nothing,Decimal)) Then
                    Me(Me.dtX802RF.X802_ErogLibLettAColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_ErogLibLettAColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_ErogLibLettB() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_ErogLibLettBColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(Nothing,Decimal)
                End Try
            End Get
            Set
                If (value = CType(Nothing,Decimal)) Then
                    Me(Me.dtX802RF.X802_ErogLibLettBColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_ErogLibLettBColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_ErogLibLettD() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_ErogLibLettDColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(Nothing,Decimal)
                End Try
            End Get
            Set
                If (value = CType(Nothing,Decimal)) Then
                    Me(Me.dtX802RF.X802_ErogLibLettDColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_ErogLibLettDColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_ErogLibLettG() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_ErogLibLettGColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(Nothing,Decimal)
                End Try
            End Get
            Set
                If (value = CType(Nothing,Decimal)) Then
                    Me(Me.dtX802RF.X802_ErogLibLettGColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_ErogLibLettGColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_ErogLibLettH() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_ErogLibLettHColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(Nothing,Decimal)
                End Try
            End Get
            Set
                If (value = CType(Nothing,Decimal)) Then
                    Me(Me.dtX802RF.X802_ErogLibLettHColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_ErogLibLettHColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_ErogLibLettO() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_ErogLibLettOColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(Nothing,Decimal)
                End Try
            End Get
            Set
                If (value = CType(Nothing,Decimal)) Then
                    Me(Me.dtX802RF.X802_ErogLibLettOColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_ErogLibLettOColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_ErogLibLettO_ter() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_ErogLibLettO_terColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(Nothing,Decimal)
                End Try
            End Get
            Set
                If (value = CType(Nothing,Decimal)) Then
                    Me(Me.dtX802RF.X802_ErogLibLettO_terColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_ErogLibLettO_terColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_ErogLibLettDed() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_ErogLibLettDedColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(Nothing,Decimal)
                End Try
            End Get
            Set
                If (value = CType(Nothing,Decimal)) Then
                    Me(Me.dtX802RF.X802_ErogLibLettDedColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_ErogLibLettDedColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_Ricavi() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_RicaviColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(Nothing,Decimal)
                End Try
            End Get
            Set
                If (value = CType(Nothing,Decimal)) Then
                    Me(Me.dtX802RF.X802_RicaviColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_RicaviColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_RicaviLettF() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_RicaviLettFColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(Nothing,Decimal)
                End Try
            End Get
            Set
                If (value = CType(Nothing,Decimal)) Then
                    Me(Me.dtX802RF.X802_RicaviLettFColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_RicaviLettFColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_AltriProvRic() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_AltriProvRicColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(Nothing,Decimal)
                End Try
            End Get
            Set
                If (value = CType(Nothing,Decimal)) Then
                    Me(Me.dtX802RF.X802_AltriProvRicColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_AltriProvRicColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_IncrLavInt() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_IncrLavIntColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(Nothing,Decimal)
                End Try
            End Get
            Set
                If (value = CType(Nothing,Decimal)) Then
                    Me(Me.dtX802RF.X802_IncrLavIntColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_IncrLavIntColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_AltriCompPosImp() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_AltriCompPosImpColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(Nothing,Decimal)
                End Try
            End Get
            Set
                If (value = CType(Nothing,Decimal)) Then
                    Me(Me.dtX802RF.X802_AltriCompPosImpColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_AltriCompPosImpColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_Filler10() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_Filler10Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(Nothing,Decimal)
                End Try
            End Get
            Set
                If (value = CType(Nothing,Decimal)) Then
                    Me(Me.dtX802RF.X802_Filler10Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_Filler10Column) = value
                End If
            End Set
        End Property
        
    End Class
    
End Class

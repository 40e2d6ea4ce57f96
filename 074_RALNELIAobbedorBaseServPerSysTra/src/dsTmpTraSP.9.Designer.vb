Option Strict Off
Option Explicit On

Partial Public Class dsTmpTraSP
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class X802RFRow
        Inherits Global.System.Data.DataRow
        
        Public Property X802_S74_c1Fondi() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_S74_c1FondiColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_S74_c1FondiColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_S74_c1FondiColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_S74_c2Fondi() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_S74_c2FondiColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_S74_c2FondiColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_S74_c2FondiColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_S74_c3Fondi() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_S74_c3FondiColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_S74_c3FondiColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_S74_c3FondiColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_S74_c4Fondi() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_S74_c4FondiColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_S74_c4FondiColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_S74_c4FondiColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_S75_c1Debiti() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_S75_c1DebitiColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_S75_c1DebitiColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_S75_c1DebitiColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_S75_c2Debiti() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_S75_c2DebitiColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_S75_c2DebitiColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_S75_c2DebitiColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_S76_c1Finanz() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_S76_c1FinanzColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_S76_c1FinanzColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_S76_c1FinanzColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_S76_c2Finanz() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_S76_c2FinanzColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_S76_c2FinanzColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_S76_c2FinanzColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_S77_c1Anticipi() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_S77_c1AnticipiColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_S77_c1AnticipiColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_S77_c1AnticipiColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_S77_c2Anticipi() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_S77_c2AnticipiColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_S77_c2AnticipiColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_S77_c2AnticipiColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_S78_c1Passivita() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_S78_c1PassivitaColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_S78_c1PassivitaColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_S78_c1PassivitaColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_S78_c2Passivita() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_S78_c2PassivitaColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_S78_c2PassivitaColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_S78_c2PassivitaColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_S79Ricavi() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_S79RicaviColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_S79RicaviColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_S79RicaviColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_S80AltriRic() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_S80AltriRicColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_S80AltriRicColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_S80AltriRicColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_S81VarRimanenze() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_S81VarRimanenzeColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_S81VarRimanenzeColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_S81VarRimanenzeColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_S82MateriePrime() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_S82MateriePrimeColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_S82MateriePrimeColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_S82MateriePrimeColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_S83CostiDip() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_S83CostiDipColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_S83CostiDipColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_S83CostiDipColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_S84SvalAmm() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_S84SvalAmmColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_S84SvalAmmColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_S84SvalAmmColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_S85AltriCosti() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_S85AltriCostiColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_S85AltriCostiColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_S85AltriCostiColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_S86CostiTot() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_S86CostiTotColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_S86CostiTotColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_S86CostiTotColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_S88RicaviDest() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_S88RicaviDestColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_S88RicaviDestColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_S88RicaviDestColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_S89CostiDest() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_S89CostiDestColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_S89CostiDestColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_S89CostiDestColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_S91AltriRicDest() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_S91AltriRicDestColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_S91AltriRicDestColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_S91AltriRicDestColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_S92CostiDistrib() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_S92CostiDistribColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_S92CostiDistribColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_S92CostiDistribColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_S93CostiAmm() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_S93CostiAmmColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_S93CostiAmmColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_S93CostiAmmColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_S94AltriCostiOp() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_S94AltriCostiOpColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_S94AltriCostiOpColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_S94AltriCostiOpColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_S97ImmImmat() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_S97ImmImmatColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_S97ImmImmatColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_S97ImmImmatColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_S98_c1FdoAmmort() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_S98_c1FdoAmmortColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_S98_c1FdoAmmortColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_S98_c1FdoAmmortColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_S98_c2ImmMat() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_S98_c2ImmMatColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_S98_c2ImmMatColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_S98_c2ImmMatColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_S99ImmFin() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_S99ImmFinColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_S99ImmFinColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_S99ImmFinColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_S100Rimanenze() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_S100RimanenzeColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_S100RimanenzeColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_S100RimanenzeColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_S101CrClienti() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_S101CrClientiColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_S101CrClientiColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_S101CrClientiColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_S102AltriCred() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_S102AltriCredColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_S102AltriCredColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_S102AltriCredColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_S103AttFinNoImm() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_S103AttFinNoImmColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_S103AttFinNoImmColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_S103AttFinNoImmColumn) = value
                End If
            End Set
        End Property
        
    End Class
    
End Class

Option Strict Off
Option Explicit On

Imports System
Imports Bridator.Framework.Base.Serv_DefBase
Imports System.Data


Partial Public Class dsTmpTraSP
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class X802RFRow
        Inherits System.Data.DataRow
        
        Private dtX802RF As X802RFDataTable
        
        Public Property X802_FinPer() As Date
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_FinPerColumn),Date)
                Catch e As System.InvalidCastException
                    Return New Date(0)
                End Try
            End Get
            Set
                If (value = New Date(0)) Then
                    Me(Me.dtX802RF.X802_FinPerColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_FinPerColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_Simulazione() As Boolean
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_SimulazioneColumn),Boolean)
                Catch e As System.InvalidCastException
                    Return False
                End Try
            End Get
            Set
                If (value = False) Then
                    Me(Me.dtX802RF.X802_SimulazioneColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_SimulazioneColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_TipoDich() As String
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_TipoDichColumn),String)
                Catch e As System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX802RF.X802_TipoDichColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_TipoDichColumn) = Left(value,1)
                End If
            End Set
        End Property
        
        Public Property X802_RipCodif() As Boolean
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_RipCodifColumn),Boolean)
                Catch e As System.InvalidCastException
                    Return False
                End Try
            End Get
            Set
                If (value = False) Then
                    Me(Me.dtX802RF.X802_RipCodifColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_RipCodifColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_F1DesAt() As String
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_F1DesAtColumn),String)
                Catch e As System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX802RF.X802_F1DesAtColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_F1DesAtColumn) = Left(value,46)
                End If
            End Set
        End Property
        
        Public Property X802_F1Codif() As String
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_F1CodifColumn),String)
                Catch e As System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX802RF.X802_F1CodifColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_F1CodifColumn) = Left(value,6)
                End If
            End Set
        End Property
        
        Public Property X802_TraStudi() As Boolean
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_TraStudiColumn),Boolean)
                Catch e As System.InvalidCastException
                    Return False
                End Try
            End Get
            Set
                If (value = False) Then
                    Me(Me.dtX802RF.X802_TraStudiColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_TraStudiColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_CausaEsclStudi() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_CausaEsclStudiColumn),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_CausaEsclStudiColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_CausaEsclStudiColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_VarAttF() As Boolean
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_VarAttFColumn),Boolean)
                Catch e As System.InvalidCastException
                    Return False
                End Try
            End Get
            Set
                If (value = False) Then
                    Me(Me.dtX802RF.X802_VarAttFColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_VarAttFColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_CodCom() As String
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_CodComColumn),String)
                Catch e As System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX802RF.X802_CodComColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_CodComColumn) = Left(value,4)
                End If
            End Set
        End Property
        
        Public Property X802_ComAt() As String
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_ComAtColumn),String)
                Catch e As System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX802RF.X802_ComAtColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_ComAtColumn) = Left(value,28)
                End If
            End Set
        End Property
        
        Public Property X802_ProAt() As String
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_ProAtColumn),String)
                Catch e As System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX802RF.X802_ProAtColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_ProAtColumn) = Left(value,2)
                End If
            End Set
        End Property
        
        Public Property X802_IndAt() As String
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_IndAtColumn),String)
                Catch e As System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX802RF.X802_IndAtColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_IndAtColumn) = Left(value,30)
                End If
            End Set
        End Property
        
        Public Property X802_CapAt() As String
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_CapAtColumn),String)
                Catch e As System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX802RF.X802_CapAtColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_CapAtColumn) = Left(value,5)
                End If
            End Set
        End Property
        
        Public Property X802_BarArt() As Boolean
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_BarArtColumn),Boolean)
                Catch e As System.InvalidCastException
                    Return False
                End Try
            End Get
            Set
                If (value = False) Then
                    Me(Me.dtX802RF.X802_BarArtColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_BarArtColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_RitPrecC1() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_RitPrecC1Column),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_RitPrecC1Column) = System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_RitPrecC1Column) = value
                End If
            End Set
        End Property
        
        Public Property X802_RitProvC1() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_RitProvC1Column),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_RitProvC1Column) = System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_RitProvC1Column) = value
                End If
            End Set
        End Property
        
        Public Property X802_RitAttC1() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_RitAttC1Column),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_RitAttC1Column) = System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_RitAttC1Column) = value
                End If
            End Set
        End Property
        
        Public Property X802_RitBonifici() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_RitBonificiColumn),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_RitBonificiColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_RitBonificiColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_AV_CreFondC1() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_AV_CreFondC1Column),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_AV_CreFondC1Column) = System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_AV_CreFondC1Column) = value
                End If
            End Set
        End Property
        
        Public Property X802_AV_CreAltriC1() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_AV_CreAltriC1Column),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_AV_CreAltriC1Column) = System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_AV_CreAltriC1Column) = value
                End If
            End Set
        End Property
        
        Public Property X802_F4F5() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_F4F5Column),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_F4F5Column) = System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_F4F5Column) = value
                End If
            End Set
        End Property
        
        Public Property X802_RedDetAltro() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_RedDetAltroColumn),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_RedDetAltroColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_RedDetAltroColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_CorrIVA() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_CorrIVAColumn),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_CorrIVAColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_CorrIVAColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_SpeImmobili() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_SpeImmobiliColumn),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_SpeImmobiliColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_SpeImmobiliColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_RicAltro() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_RicAltroColumn),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_RicAltroColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_RicAltroColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_Rim92_92b_93_94() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_Rim92_92b_93_94Column),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_Rim92_92b_93_94Column) = System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_Rim92_92b_93_94Column) = value
                End If
            End Set
        End Property
        
        Public Property X802_AltriInt() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_AltriIntColumn),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_AltriIntColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_AltriIntColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_TotOnPas() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_TotOnPasColumn),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_TotOnPasColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_TotOnPasColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_TotRicComp() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_TotRicCompColumn),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_TotRicCompColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_TotRicCompColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_TotRicNoTas() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_TotRicNoTasColumn),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_TotRicNoTasColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_TotRicNoTasColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_ImpIndedTOT() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_ImpIndedTOTColumn),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_ImpIndedTOTColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_ImpIndedTOTColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_OneriAltro() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_OneriAltroColumn),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_OneriAltroColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_OneriAltroColumn) = value
                End If
            End Set
        End Property
        
        Public Property X802_OneriInded() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX802RF.X802_OneriIndedColumn),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX802RF.X802_OneriIndedColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX802RF.X802_OneriIndedColumn) = value
                End If
            End Set
        End Property
        
    End Class
    
End Class

Option Strict Off
Option Explicit On

Partial Public Class dsTmpTraSP
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class X803RGRow
        Inherits Global.System.Data.DataRow
        
        Private dtX803RG As X803RGDataTable
        
        Public Property X803_DB7502024TCO() As String
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_DB7502024TCOColumn),String)
                Catch e As Global.System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX803RG.X803_DB7502024TCOColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_DB7502024TCOColumn) = Left(value,0)
                End If
            End Set
        End Property
        
        Public Property X803_FLAG() As String
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_FLAGColumn),String)
                Catch e As Global.System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX803RG.X803_FLAGColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_FLAGColumn) = Left(value,1)
                End If
            End Set
        End Property
        
        Public Property X803_Chiave() As String
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_ChiaveColumn),String)
                Catch e As Global.System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX803RG.X803_ChiaveColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_ChiaveColumn) = Left(value,2)
                End If
            End Set
        End Property
        
        Public Property X803_CodFis() As String
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_CodFisColumn),String)
                Catch e As Global.System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX803RG.X803_CodFisColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_CodFisColumn) = Left(value,11)
                End If
            End Set
        End Property
        
        Public Property X803_SubIns() As String
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_SubInsColumn),String)
                Catch e As Global.System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX803RG.X803_SubInsColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_SubInsColumn) = Left(value,1)
                End If
            End Set
        End Property
        
        Public Property X803_IniPer() As Date
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_IniPerColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Return New Date(0)
                End Try
            End Get
            Set
                If (value = New Date(0)) Then
                    Me(Me.dtX803RG.X803_IniPerColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_IniPerColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_FinPer() As Date
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_FinPerColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Return New Date(0)
                End Try
            End Get
            Set
                If (value = New Date(0)) Then
                    Me(Me.dtX803RG.X803_FinPerColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_FinPerColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_Simulazione() As Boolean
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_SimulazioneColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Return False
                End Try
            End Get
            Set
                If value = False Then
                    Me(Me.dtX803RG.X803_SimulazioneColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_SimulazioneColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_TipoDich() As String
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_TipoDichColumn),String)
                Catch e As Global.System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX803RG.X803_TipoDichColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_TipoDichColumn) = Left(value,1)
                End If
            End Set
        End Property
        
        Public Property X803_RipCodif() As Boolean
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_RipCodifColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Return False
                End Try
            End Get
            Set
                If value = False Then
                    Me(Me.dtX803RG.X803_RipCodifColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_RipCodifColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_G1DesAt() As String
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_G1DesAtColumn),String)
                Catch e As Global.System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX803RG.X803_G1DesAtColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_G1DesAtColumn) = Left(value,46)
                End If
            End Set
        End Property
        
        Public Property X803_G1Codif() As String
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_G1CodifColumn),String)
                Catch e As Global.System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX803RG.X803_G1CodifColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_G1CodifColumn) = Left(value,6)
                End If
            End Set
        End Property
        
        Public Property X803_TraStudi() As Boolean
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_TraStudiColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Return False
                End Try
            End Get
            Set
                If value = False Then
                    Me(Me.dtX803RG.X803_TraStudiColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_TraStudiColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_CausaEsclStudi() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_CausaEsclStudiColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX803RG.X803_CausaEsclStudiColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_CausaEsclStudiColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_VarAttG() As Boolean
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_VarAttGColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Return False
                End Try
            End Get
            Set
                If value = False Then
                    Me(Me.dtX803RG.X803_VarAttGColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_VarAttGColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_CodCom() As String
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_CodComColumn),String)
                Catch e As Global.System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX803RG.X803_CodComColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_CodComColumn) = Left(value,4)
                End If
            End Set
        End Property
        
        Public Property X803_ComAt() As String
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_ComAtColumn),String)
                Catch e As Global.System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX803RG.X803_ComAtColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_ComAtColumn) = Left(value,28)
                End If
            End Set
        End Property
        
        Public Property X803_ProAt() As String
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_ProAtColumn),String)
                Catch e As Global.System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX803RG.X803_ProAtColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_ProAtColumn) = Left(value,2)
                End If
            End Set
        End Property
        
        Public Property X803_IndAt() As String
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_IndAtColumn),String)
                Catch e As Global.System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX803RG.X803_IndAtColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_IndAtColumn) = Left(value,30)
                End If
            End Set
        End Property
        
        Public Property X803_CapAt() As String
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_CapAtColumn),String)
                Catch e As Global.System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX803RG.X803_CapAtColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_CapAtColumn) = Left(value,5)
                End If
            End Set
        End Property
        
        Public Property X803_BarArt() As Boolean
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_BarArtColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Return False
                End Try
            End Get
            Set
                If value = False Then
                    Me(Me.dtX803RG.X803_BarArtColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_BarArtColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_RitPrec() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_RitPrecColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX803RG.X803_RitPrecColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_RitPrecColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_RitProv() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_RitProvColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX803RG.X803_RitProvColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_RitProvColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_RitAtt() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_RitAttColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX803RG.X803_RitAttColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_RitAttColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_RitBonifici() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_RitBonificiColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX803RG.X803_RitBonificiColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_RitBonificiColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_AV_CreFondC1() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_AV_CreFondC1Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX803RG.X803_AV_CreFondC1Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_AV_CreFondC1Column) = value
                End If
            End Set
        End Property
        
        Public Property X803_AV_CreAltriC1() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_AV_CreAltriC1Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX803RG.X803_AV_CreAltriC1Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_AV_CreAltriC1Column) = value
                End If
            End Set
        End Property
        
        Public Property X803_RicArt85_c2() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_RicArt85_c2Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX803RG.X803_RicArt85_c2Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_RicArt85_c2Column) = value
                End If
            End Set
        End Property
        
        Public Property X803_RicArt85_c1094() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_RicArt85_c1094Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX803RG.X803_RicArt85_c1094Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_RicArt85_c1094Column) = value
                End If
            End Set
        End Property
        
        Public Property X803_RicArt85_c1() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_RicArt85_c1Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX803RG.X803_RicArt85_c1Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_RicArt85_c1Column) = value
                End If
            End Set
        End Property
        
        Public Property X803_RicArt85_Agrit() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_RicArt85_AgritColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX803RG.X803_RicArt85_AgritColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_RicArt85_AgritColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_RicArt85_DedForf() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_RicArt85_DedForfColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX803RG.X803_RicArt85_DedForfColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_RicArt85_DedForfColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_RicaviRinno() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_RicaviRinnoColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX803RG.X803_RicaviRinnoColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_RicaviRinnoColumn) = value
                End If
            End Set
        End Property
        
        Public Property X803_RicArt85_FlagDed() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX803RG.X803_RicArt85_FlagDedColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX803RG.X803_RicArt85_FlagDedColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX803RG.X803_RicArt85_FlagDedColumn) = value
                End If
            End Set
        End Property
        
    End Class
    
End Class

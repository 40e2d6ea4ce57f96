
Partial Public Class dsTmpTraSP
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class X801AnagraRow
        Inherits Global.System.Data.DataRow
        
        Private dtX801Anagra As X801AnagraDataTable
        
        Public Property X801_ComLeg() As String
            Get
                Try 
                    Return CType(Me(Me.dtX801Anagra.X801_ComLegColumn),String)
                Catch e As Global.System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX801Anagra.X801_ComLegColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX801Anagra.X801_ComLegColumn) = Left(value, 28)
                End If
            End Set
        End Property
        
        Public Property X801_ProLeg() As String
            Get
                Try 
                    Return CType(Me(Me.dtX801Anagra.X801_ProLegColumn),String)
                Catch e As Global.System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX801Anagra.X801_ProLegColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX801Anagra.X801_ProLegColumn) = Left(value, 2)
                End If
            End Set
        End Property
        
        Public Property X801_CapLeg() As String
            Get
                Try 
                    Return CType(Me(Me.dtX801Anagra.X801_CapLegColumn),String)
                Catch e As Global.System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX801Anagra.X801_CapLegColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX801Anagra.X801_CapLegColumn) = Left(value, 5)
                End If
            End Set
        End Property
        
        Public Property X801_IndLeg() As String
            Get
                Try 
                    Return CType(Me(Me.dtX801Anagra.X801_IndLegColumn),String)
                Catch e As Global.System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX801Anagra.X801_IndLegColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX801Anagra.X801_IndLegColumn) = Left(value, 30)
                End If
            End Set
        End Property
        
        Public Property X801_MMFis() As String
            Get
                Try 
                    Return CType(Me(Me.dtX801Anagra.X801_MMFisColumn),String)
                Catch e As Global.System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX801Anagra.X801_MMFisColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX801Anagra.X801_MMFisColumn) = Left(value, 2)
                End If
            End Set
        End Property
        
        Public Property X801_AAFis() As String
            Get
                Try 
                    Return CType(Me(Me.dtX801Anagra.X801_AAFisColumn),String)
                Catch e As Global.System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX801Anagra.X801_AAFisColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX801Anagra.X801_AAFisColumn) = Left(value, 4)
                End If
            End Set
        End Property
        
        Public Property X801_CodComFis() As String
            Get
                Try 
                    Return CType(Me(Me.dtX801Anagra.X801_CodComFisColumn),String)
                Catch e As Global.System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX801Anagra.X801_CodComFisColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX801Anagra.X801_CodComFisColumn) = Left(value, 4)
                End If
            End Set
        End Property
        
        Public Property X801_ComFis() As String
            Get
                Try 
                    Return CType(Me(Me.dtX801Anagra.X801_ComFisColumn),String)
                Catch e As Global.System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX801Anagra.X801_ComFisColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX801Anagra.X801_ComFisColumn) = Left(value, 28)
                End If
            End Set
        End Property
        
        Public Property X801_ProFis() As String
            Get
                Try 
                    Return CType(Me(Me.dtX801Anagra.X801_ProFisColumn),String)
                Catch e As Global.System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX801Anagra.X801_ProFisColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX801Anagra.X801_ProFisColumn) = Left(value, 2)
                End If
            End Set
        End Property
        
        Public Property X801_CapFis() As String
            Get
                Try 
                    Return CType(Me(Me.dtX801Anagra.X801_CapFisColumn),String)
                Catch e As Global.System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX801Anagra.X801_CapFisColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX801Anagra.X801_CapFisColumn) = Left(value, 5)
                End If
            End Set
        End Property
        
        Public Property X801_IndFis() As String
            Get
                Try 
                    Return CType(Me(Me.dtX801Anagra.X801_IndFisColumn),String)
                Catch e As Global.System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX801Anagra.X801_IndFisColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX801Anagra.X801_IndFisColumn) = Left(value, 30)
                End If
            End Set
        End Property
        
        Public Property X801_CodReg_Irap() As String
            Get
                Try 
                    Return CType(Me(Me.dtX801Anagra.X801_CodReg_IrapColumn),String)
                Catch e As Global.System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX801Anagra.X801_CodReg_IrapColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX801Anagra.X801_CodReg_IrapColumn) = Left(value, 2)
                End If
            End Set
        End Property
        
        Public Property X801_StatoPost() As String
            Get
                Try 
                    Return CType(Me(Me.dtX801Anagra.X801_StatoPostColumn),String)
                Catch e As Global.System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX801Anagra.X801_StatoPostColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX801Anagra.X801_StatoPostColumn) = Left(value, 1)
                End If
            End Set
        End Property
        
        Public Property X801_Stato() As String
            Get
                Try 
                    Return CType(Me(Me.dtX801Anagra.X801_StatoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX801Anagra.X801_StatoColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX801Anagra.X801_StatoColumn) = Left(value, 1)
                End If
            End Set
        End Property
        
        Public Property X801_Natura() As String
            Get
                Try 
                    Return CType(Me(Me.dtX801Anagra.X801_NaturaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX801Anagra.X801_NaturaColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX801Anagra.X801_NaturaColumn) = Left(value, 2)
                End If
            End Set
        End Property
        
        Public Property X801_Situaz() As String
            Get
                Try 
                    Return CType(Me(Me.dtX801Anagra.X801_SituazColumn),String)
                Catch e As Global.System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX801Anagra.X801_SituazColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX801Anagra.X801_SituazColumn) = Left(value, 1)
                End If
            End Set
        End Property
        
        Public Property X801_FiscFus() As String
            Get
                Try 
                    Return CType(Me(Me.dtX801Anagra.X801_FiscFusColumn),String)
                Catch e As Global.System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX801Anagra.X801_FiscFusColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX801Anagra.X801_FiscFusColumn) = Left(value, 11)
                End If
            End Set
        End Property
        
        Public Property X801_DatEffGiu() As Date
            Get
                Try 
                    Return CType(Me(Me.dtX801Anagra.X801_DatEffGiuColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Return New Date(CType(0,Long))
                End Try
            End Get
            Set
                If (value = New Date(CType(0,Long))) Then
                    Me(Me.dtX801Anagra.X801_DatEffGiuColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX801Anagra.X801_DatEffGiuColumn) = value
                End If
            End Set
        End Property
        
        Public Property X801_EveNat() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX801Anagra.X801_EveNatColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX801Anagra.X801_EveNatColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX801Anagra.X801_EveNatColumn) = value
                End If
            End Set
        End Property
        
        Public Property X801_GrandiContr() As Boolean
            Get
                Try 
                    Return CType(Me(Me.dtX801Anagra.X801_GrandiContrColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Return False
                End Try
            End Get
            Set
                If (value = False) Then
                    Me(Me.dtX801Anagra.X801_GrandiContrColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX801Anagra.X801_GrandiContrColumn) = value
                End If
            End Set
        End Property
        
        Public Property X801_CanoneRAI() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX801Anagra.X801_CanoneRAIColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX801Anagra.X801_CanoneRAIColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX801Anagra.X801_CanoneRAIColumn) = value
                End If
            End Set
        End Property
        
        Public Property X801_RipCodif() As Boolean
            Get
                Try 
                    Return CType(Me(Me.dtX801Anagra.X801_RipCodifColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Return False
                End Try
            End Get
            Set
                If (value = False) Then
                    Me(Me.dtX801Anagra.X801_RipCodifColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX801Anagra.X801_RipCodifColumn) = value
                End If
            End Set
        End Property
        
        Public Property X801_Codif() As String
            Get
                Try 
                    Return CType(Me(Me.dtX801Anagra.X801_CodifColumn),String)
                Catch e As Global.System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX801Anagra.X801_CodifColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX801Anagra.X801_CodifColumn) = Left(value, 6)
                End If
            End Set
        End Property
        
        Public Property X801_DesAt() As String
            Get
                Try 
                    Return CType(Me(Me.dtX801Anagra.X801_DesAtColumn),String)
                Catch e As Global.System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX801Anagra.X801_DesAtColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX801Anagra.X801_DesAtColumn) = Left(value, 46)
                End If
            End Set
        End Property
        
        Public Property X801_CodFisR() As String
            Get
                Try 
                    Return CType(Me(Me.dtX801Anagra.X801_CodFisRColumn),String)
                Catch e As Global.System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX801Anagra.X801_CodFisRColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX801Anagra.X801_CodFisRColumn) = Left(value, 16)
                End If
            End Set
        End Property
        
        Public Property X801_CognomeR() As String
            Get
                Try 
                    Return CType(Me(Me.dtX801Anagra.X801_CognomeRColumn),String)
                Catch e As Global.System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX801Anagra.X801_CognomeRColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX801Anagra.X801_CognomeRColumn) = Left(value, 20)
                End If
            End Set
        End Property
        
        Public Property X801_NomeR() As String
            Get
                Try 
                    Return CType(Me(Me.dtX801Anagra.X801_NomeRColumn),String)
                Catch e As Global.System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX801Anagra.X801_NomeRColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX801Anagra.X801_NomeRColumn) = Left(value, 20)
                End If
            End Set
        End Property
        
        Public Property X801_SessoR() As String
            Get
                Try 
                    Return CType(Me(Me.dtX801Anagra.X801_SessoRColumn),String)
                Catch e As Global.System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX801Anagra.X801_SessoRColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX801Anagra.X801_SessoRColumn) = Left(value, 1)
                End If
            End Set
        End Property
        
        Public Property X801_DatNasR() As Date
            Get
                Try 
                    Return CType(Me(Me.dtX801Anagra.X801_DatNasRColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Return New Date(CType(0,Long))
                End Try
            End Get
            Set
                If (value = New Date(CType(0,Long))) Then
                    Me(Me.dtX801Anagra.X801_DatNasRColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX801Anagra.X801_DatNasRColumn) = value
                End If
            End Set
        End Property
        
        Public Property X801_CodComNasR() As String
            Get
                Try 
                    Return CType(Me(Me.dtX801Anagra.X801_CodComNasRColumn),String)
                Catch e As Global.System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX801Anagra.X801_CodComNasRColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX801Anagra.X801_CodComNasRColumn) = Left(value, 4)
                End If
            End Set
        End Property
        
        Public Property X801_ComNasR() As String
            Get
                Try 
                    Return CType(Me(Me.dtX801Anagra.X801_ComNasRColumn),String)
                Catch e As Global.System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX801Anagra.X801_ComNasRColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX801Anagra.X801_ComNasRColumn) = Left(value, 28)
                End If
            End Set
        End Property
        
        Public Property X801_ProNasR() As String
            Get
                Try 
                    Return CType(Me(Me.dtX801Anagra.X801_ProNasRColumn),String)
                Catch e As Global.System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX801Anagra.X801_ProNasRColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX801Anagra.X801_ProNasRColumn) = Left(value, 2)
                End If
            End Set
        End Property
        
        Public Property X801_CodCarR() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX801Anagra.X801_CodCarRColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX801Anagra.X801_CodCarRColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX801Anagra.X801_CodCarRColumn) = value
                End If
            End Set
        End Property
        
    End Class
    
End Class

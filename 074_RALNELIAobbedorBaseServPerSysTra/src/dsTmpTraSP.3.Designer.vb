Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class dsTmpTraSP
    Inherits DataSetBase
    
    Partial Public Class X801AnagraRow
        Inherits Global.System.Data.DataRow
        
        Public Property X801_DatCarR() As Date
            Get
                Try 
                    Return CType(Me(Me.dtX801Anagra.X801_DatCarRColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Return New Date(0)
                End Try
            End Get
            Set
                If (Date.Compare(value,New Date(0))=0) Then
                    Me(Me.dtX801Anagra.X801_DatCarRColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX801Anagra.X801_DatCarRColumn) = value
                End If
            End Set
        End Property
        
        Public Property X801_VarResR() As Boolean
            Get
                Try 
                    Return CType(Me(Me.dtX801Anagra.X801_VarResRColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Return false
                End Try
            End Get
            Set
                If value = False Then
                    Me(Me.dtX801Anagra.X801_VarResRColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX801Anagra.X801_VarResRColumn) = value
                End If
            End Set
        End Property
        
        Public Property X801_Filler05() As String
            Get
                Try 
                    Return CType(Me(Me.dtX801Anagra.X801_Filler05Column),String)
                Catch e As Global.System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX801Anagra.X801_Filler05Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX801Anagra.X801_Filler05Column) = Left(value,4)
                End If
            End Set
        End Property
        
        Public Property X801_Filler06() As String
            Get
                Try 
                    Return CType(Me(Me.dtX801Anagra.X801_Filler06Column),String)
                Catch e As Global.System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX801Anagra.X801_Filler06Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX801Anagra.X801_Filler06Column) = Left(value,10)
                End If
            End Set
        End Property
        
        Public Property X801_CodFisSocDic_IRAP() As String
            Get
                Try 
                    Return CType(Me(Me.dtX801Anagra.X801_CodFisSocDic_IRAPColumn),String)
                Catch e As Global.System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX801Anagra.X801_CodFisSocDic_IRAPColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX801Anagra.X801_CodFisSocDic_IRAPColumn) = Left(value,11)
                End If
            End Set
        End Property
        
        Public Property X801_RipDatiIrap() As Boolean
            Get
                Try 
                    Return CType(Me(Me.dtX801Anagra.X801_RipDatiIrapColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Return false
                End Try
            End Get
            Set
                If value = False Then
                    Me(Me.dtX801Anagra.X801_RipDatiIrapColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX801Anagra.X801_RipDatiIrapColumn) = value
                End If
            End Set
        End Property
        
        Public Property X801_DatIniProc_IRAP() As Date
            Get
                Try 
                    Return CType(Me(Me.dtX801Anagra.X801_DatIniProc_IRAPColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Return New Date(0)
                End Try
            End Get
            Set
                If (Date.Compare(value,New Date(0))=0) Then
                    Me(Me.dtX801Anagra.X801_DatIniProc_IRAPColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX801Anagra.X801_DatIniProc_IRAPColumn) = value
                End If
            End Set
        End Property
        
        Public Property X801_DatFinProc_IRAP() As Date
            Get
                Try 
                    Return CType(Me(Me.dtX801Anagra.X801_DatFinProc_IRAPColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Return New Date(0)
                End Try
            End Get
            Set
                If (Date.Compare(value,New Date(0))=0) Then
                    Me(Me.dtX801Anagra.X801_DatFinProc_IRAPColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX801Anagra.X801_DatFinProc_IRAPColumn) = value
                End If
            End Set
        End Property
        
        Public Property X801_NoTerm_IRAP() As Boolean
            Get
                Try 
                    Return CType(Me(Me.dtX801Anagra.X801_NoTerm_IRAPColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Return false
                End Try
            End Get
            Set
                If value = False Then
                    Me(Me.dtX801Anagra.X801_NoTerm_IRAPColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX801Anagra.X801_NoTerm_IRAPColumn) = value
                End If
            End Set
        End Property
        
        Public Property X801_IntErroriCont() As Boolean
            Get
                Try 
                    Return CType(Me(Me.dtX801Anagra.X801_IntErroriContColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Return false
                End Try
            End Get
            Set
                If value = False Then
                    Me(Me.dtX801Anagra.X801_IntErroriContColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX801Anagra.X801_IntErroriContColumn) = value
                End If
            End Set
        End Property
        
        Public Property X801_IntErroriContIRAP() As Boolean
            Get
                Try 
                    Return CType(Me(Me.dtX801Anagra.X801_IntErroriContIRAPColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Return false
                End Try
            End Get
            Set
                If value = False Then
                    Me(Me.dtX801Anagra.X801_IntErroriContIRAPColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX801Anagra.X801_IntErroriContIRAPColumn) = value
                End If
            End Set
        End Property
        
        Public Property X801_TelefonoS() As String
            Get
                Try 
                    Return CType(Me(Me.dtX801Anagra.X801_TelefonoSColumn),String)
                Catch e As Global.System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX801Anagra.X801_TelefonoSColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX801Anagra.X801_TelefonoSColumn) = Left(value,14)
                End If
            End Set
        End Property
        
        Public Property X801_Fax() As String
            Get
                Try 
                    Return CType(Me(Me.dtX801Anagra.X801_FaxColumn),String)
                Catch e As Global.System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX801Anagra.X801_FaxColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX801Anagra.X801_FaxColumn) = Left(value,14)
                End If
            End Set
        End Property
        
        Public Property X801_TelefonoR() As String
            Get
                Try 
                    Return CType(Me(Me.dtX801Anagra.X801_TelefonoRColumn),String)
                Catch e As Global.System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX801Anagra.X801_TelefonoRColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX801Anagra.X801_TelefonoRColumn) = Left(value,14)
                End If
            End Set
        End Property
        
    End Class
    
End Class

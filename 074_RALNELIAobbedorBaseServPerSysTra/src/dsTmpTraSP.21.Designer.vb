Partial Public Class dsTmpTraSP
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class X804RERow
        Inherits Global.System.Data.DataRow
        
        Private dtX804RE As X804REDataTable
        
        Public Property X804_CodComAt() As String
            Get
                Try 
                    Return CType(Me(Me.dtX804RE.X804_CodComAtColumn),String)
                Catch e As Global.System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX804RE.X804_CodComAtColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX804RE.X804_CodComAtColumn) = Left(value, 4)
                End If
            End Set
        End Property
        
        Public Property X804_ComAt() As String
            Get
                Try 
                    Return CType(Me(Me.dtX804RE.X804_ComAtColumn),String)
                Catch e As Global.System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX804RE.X804_ComAtColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX804RE.X804_ComAtColumn) = Left(value, 28)
                End If
            End Set
        End Property
        
        Public Property X804_ProAt() As String
            Get
                Try 
                    Return CType(Me(Me.dtX804RE.X804_ProAtColumn),String)
                Catch e As Global.System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX804RE.X804_ProAtColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX804RE.X804_ProAtColumn) = Left(value, 2)
                End If
            End Set
        End Property
        
        Public Property X804_IndAt() As String
            Get
                Try 
                    Return CType(Me(Me.dtX804RE.X804_IndAtColumn),String)
                Catch e As Global.System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX804RE.X804_IndAtColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX804RE.X804_IndAtColumn) = Left(value, 30)
                End If
            End Set
        End Property
        
        Public Property X804_CapAt() As String
            Get
                Try 
                    Return CType(Me(Me.dtX804RE.X804_CapAtColumn),String)
                Catch e As Global.System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX804RE.X804_CapAtColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX804RE.X804_CapAtColumn) = Left(value, 5)
                End If
            End Set
        End Property
        
        Public Property X804_AmmRit() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX804RE.X804_AmmRitColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX804RE.X804_AmmRitColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX804RE.X804_AmmRitColumn) = value
                End If
            End Set
        End Property
        
        Public Property X804_E2() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX804RE.X804_E2Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX804RE.X804_E2Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX804RE.X804_E2Column) = value
                End If
            End Set
        End Property
        
        Public Property X804_E3() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX804RE.X804_E3Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX804RE.X804_E3Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX804RE.X804_E3Column) = value
                End If
            End Set
        End Property
        
        Public Property X804_E4() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX804RE.X804_E4Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX804RE.X804_E4Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX804RE.X804_E4Column) = value
                End If
            End Set
        End Property
        
        Public Property X804_E5Altro() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX804RE.X804_E5AltroColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX804RE.X804_E5AltroColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX804RE.X804_E5AltroColumn) = value
                End If
            End Set
        End Property
        
        Public Property X804_E7QuoteAmm() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX804RE.X804_E7QuoteAmmColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX804RE.X804_E7QuoteAmmColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX804RE.X804_E7QuoteAmmColumn) = value
                End If
            End Set
        End Property
        
        Public Property X804_Filler01() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX804RE.X804_Filler01Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX804RE.X804_Filler01Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX804RE.X804_Filler01Column) = value
                End If
            End Set
        End Property
        
        Public Property X804_Filler02() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX804RE.X804_Filler02Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX804RE.X804_Filler02Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX804RE.X804_Filler02Column) = value
                End If
            End Set
        End Property
        
        Public Property X804_E7Magg() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX804RE.X804_E7MaggColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX804RE.X804_E7MaggColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX804RE.X804_E7MaggColumn) = value
                End If
            End Set
        End Property
        
        Public Property X804_E7Magg_29() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX804RE.X804_E7Magg_29Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX804RE.X804_E7Magg_29Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX804RE.X804_E7Magg_29Column) = value
                End If
            End Set
        End Property
        
        Public Property X804_E8Canoni() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX804RE.X804_E8CanoniColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX804RE.X804_E8CanoniColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX804RE.X804_E8CanoniColumn) = value
                End If
            End Set
        End Property
        
        Public Property X804_E8Magg() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX804RE.X804_E8MaggColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX804RE.X804_E8MaggColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX804RE.X804_E8MaggColumn) = value
                End If
            End Set
        End Property
        
        Public Property X804_E8Magg_29() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX804RE.X804_E8Magg_29Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX804RE.X804_E8Magg_29Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX804RE.X804_E8Magg_29Column) = value
                End If
            End Set
        End Property
        
        Public Property X804_E9() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX804RE.X804_E9Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX804RE.X804_E9Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX804RE.X804_E9Column) = value
                End If
            End Set
        End Property
        
        Public Property X804_E10Altre() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX804RE.X804_E10AltreColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX804RE.X804_E10AltreColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX804RE.X804_E10AltreColumn) = value
                End If
            End Set
        End Property
        
        Public Property X804_E10Amm() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX804RE.X804_E10AmmColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX804RE.X804_E10AmmColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX804RE.X804_E10AmmColumn) = value
                End If
            End Set
        End Property
        
        Public Property X804_E11() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX804RE.X804_E11Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX804RE.X804_E11Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX804RE.X804_E11Column) = value
                End If
            End Set
        End Property
        
        Public Property X804_E11CoCoCo() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX804RE.X804_E11CoCoCoColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX804RE.X804_E11CoCoCoColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX804RE.X804_E11CoCoCoColumn) = value
                End If
            End Set
        End Property
        
        Public Property X804_Filler03() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX804RE.X804_Filler03Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX804RE.X804_Filler03Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX804RE.X804_Filler03Column) = value
                End If
            End Set
        End Property
        
        Public Property X804_E12() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX804RE.X804_E12Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX804RE.X804_E12Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX804RE.X804_E12Column) = value
                End If
            End Set
        End Property
        
        Public Property X804_E12DiCui() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX804RE.X804_E12DiCuiColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX804RE.X804_E12DiCuiColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX804RE.X804_E12DiCuiColumn) = value
                End If
            End Set
        End Property
        
        Public Property X804_E13() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX804RE.X804_E13Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX804RE.X804_E13Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX804RE.X804_E13Column) = value
                End If
            End Set
        End Property
        
        Public Property X804_E14() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX804RE.X804_E14Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX804RE.X804_E14Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX804RE.X804_E14Column) = value
                End If
            End Set
        End Property
        
        Public Property X804_E15Altre() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX804RE.X804_E15AltreColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX804RE.X804_E15AltreColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX804RE.X804_E15AltreColumn) = value
                End If
            End Set
        End Property
        
        Public Property X804_E15c2() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX804RE.X804_E15c2Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX804RE.X804_E15c2Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX804RE.X804_E15c2Column) = value
                End If
            End Set
        End Property
        
        Public Property X804_E16Alb() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX804RE.X804_E16AlbColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX804RE.X804_E16AlbColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX804RE.X804_E16AlbColumn) = value
                End If
            End Set
        End Property
        
        Public Property X804_E16Altre() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX804RE.X804_E16AltreColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX804RE.X804_E16AltreColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX804RE.X804_E16AltreColumn) = value
                End If
            End Set
        End Property
        
        Public Property X804_E17() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX804RE.X804_E17Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX804RE.X804_E17Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX804RE.X804_E17Column) = value
                End If
            End Set
        End Property
        
        Public Property X804_E17AlbMan() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX804RE.X804_E17AlbManColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX804RE.X804_E17AlbManColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX804RE.X804_E17AlbManColumn) = value
                End If
            End Set
        End Property
        
        Public Property X804_E17ServMan() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX804RE.X804_E17ServManColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX804RE.X804_E17ServManColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX804RE.X804_E17ServManColumn) = value
                End If
            End Set
        End Property
        
    End Class
    
End Class

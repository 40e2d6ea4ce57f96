Option Strict Off
Option Explicit On

Partial Public Class dsTmpTraSP
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class X810ECRow
        Inherits Global.System.Data.DataRow
        
        Public Property X810_EC1_ValFis As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX810EC.X810_EC1_ValFisColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX810EC.X810_EC1_ValFisColumn)  = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX810EC.X810_EC1_ValFisColumn)  = value
                End If
            End Set
        End Property
        
        Public Property X810_EC2_EccPreg As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX810EC.X810_EC2_EccPregColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX810EC.X810_EC2_EccPregColumn)  = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX810EC.X810_EC2_EccPregColumn)  = value
                End If
            End Set
        End Property
        
        Public Property X810_EC2_Dec As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX810EC.X810_EC2_DecColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX810EC.X810_EC2_DecColumn)  = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX810EC.X810_EC2_DecColumn)  = value
                End If
            End Set
        End Property
        
        Public Property X810_EC2_ValCiv As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX810EC.X810_EC2_ValCivColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX810EC.X810_EC2_ValCivColumn)  = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX810EC.X810_EC2_ValCivColumn)  = value
                End If
            End Set
        End Property
        
        Public Property X810_EC2_ValFis As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX810EC.X810_EC2_ValFisColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX810EC.X810_EC2_ValFisColumn)  = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX810EC.X810_EC2_ValFisColumn)  = value
                End If
            End Set
        End Property
        
        Public Property X810_EC3_EccPreg As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX810EC.X810_EC3_EccPregColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX810EC.X810_EC3_EccPregColumn)  = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX810EC.X810_EC3_EccPregColumn)  = value
                End If
            End Set
        End Property
        
        Public Property X810_EC3_Dec As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX810EC.X810_EC3_DecColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX810EC.X810_EC3_DecColumn)  = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX810EC.X810_EC3_DecColumn)  = value
                End If
            End Set
        End Property
        
        Public Property X810_EC3_ValCiv As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX810EC.X810_EC3_ValCivColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX810EC.X810_EC3_ValCivColumn)  = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX810EC.X810_EC3_ValCivColumn)  = value
                End If
            End Set
        End Property
        
        Public Property X810_EC3_ValFis As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX810EC.X810_EC3_ValFisColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX810EC.X810_EC3_ValFisColumn)  = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX810EC.X810_EC3_ValFisColumn)  = value
                End If
            End Set
        End Property
        
        Public Property X810_EC4_EccPreg As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX810EC.X810_EC4_EccPregColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX810EC.X810_EC4_EccPregColumn)  = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX810EC.X810_EC4_EccPregColumn)  = value
                End If
            End Set
        End Property
        
        Public Property X810_EC4_Dec As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX810EC.X810_EC4_DecColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX810EC.X810_EC4_DecColumn)  = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX810EC.X810_EC4_DecColumn)  = value
                End If
            End Set
        End Property
        
        Public Property X810_EC4_ValCiv As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX810EC.X810_EC4_ValCivColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX810EC.X810_EC4_ValCivColumn)  = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX810EC.X810_EC4_ValCivColumn)  = value
                End If
            End Set
        End Property
        
        Public Property X810_EC4_ValFis As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX810EC.X810_EC4_ValFisColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX810EC.X810_EC4_ValFisColumn)  = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX810EC.X810_EC4_ValFisColumn)  = value
                End If
            End Set
        End Property
        
        Public Property X810_EC5_EccPreg As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX810EC.X810_EC5_EccPregColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX810EC.X810_EC5_EccPregColumn)  = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX810EC.X810_EC5_EccPregColumn)  = value
                End If
            End Set
        End Property
        
        Public Property X810_EC5_Dec As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX810EC.X810_EC5_DecColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX810EC.X810_EC5_DecColumn)  = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX810EC.X810_EC5_DecColumn)  = value
                End If
            End Set
        End Property
        
        Public Property X810_EC5_ValCiv As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX810EC.X810_EC5_ValCivColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX810EC.X810_EC5_ValCivColumn)  = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX810EC.X810_EC5_ValCivColumn)  = value
                End If
            End Set
        End Property
        
        Public Property X810_EC5_ValFis As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX810EC.X810_EC5_ValFisColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX810EC.X810_EC5_ValFisColumn)  = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX810EC.X810_EC5_ValFisColumn)  = value
                End If
            End Set
        End Property
        
        Public Property X810_EC6_EccPreg As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX810EC.X810_EC6_EccPregColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX810EC.X810_EC6_EccPregColumn)  = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX810EC.X810_EC6_EccPregColumn)  = value
                End If
            End Set
        End Property
        
        Public Property X810_EC6_Dec As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX810EC.X810_EC6_DecColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX810EC.X810_EC6_DecColumn)  = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX810EC.X810_EC6_DecColumn)  = value
                End If
            End Set
        End Property
        
        Public Property X810_EC6_ValCiv As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX810EC.X810_EC6_ValCivColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX810EC.X810_EC6_ValCivColumn)  = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX810EC.X810_EC6_ValCivColumn)  = value
                End If
            End Set
        End Property
        
        Public Property X810_EC6_ValFis As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX810EC.X810_EC6_ValFisColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX810EC.X810_EC6_ValFisColumn)  = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX810EC.X810_EC6_ValFisColumn)  = value
                End If
            End Set
        End Property
        
        Public Property X810_EC4_EccResMarchi As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX810EC.X810_EC4_EccResMarchiColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX810EC.X810_EC4_EccResMarchiColumn)  = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX810EC.X810_EC4_EccResMarchiColumn)  = value
                End If
            End Set
        End Property
        
        Public Property X810_EC6_EccResMarchi As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX810EC.X810_EC6_EccResMarchiColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX810EC.X810_EC6_EccResMarchiColumn)  = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX810EC.X810_EC6_EccResMarchiColumn)  = value
                End If
            End Set
        End Property
        
        Public Property X810_EC8_Bar As Boolean
            Get
                Try 
                    Return CType(Me(Me.dtX810EC.X810_EC8_BarColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Boolean)
                End Try
            End Get
            Set
                If (value = false) Then
                    Me(Me.dtX810EC.X810_EC8_BarColumn)  = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX810EC.X810_EC8_BarColumn)  = value
                End If
            End Set
        End Property
        
        Public Property X810_EC9_Bar As Boolean
            Get
                Try 
                    Return CType(Me(Me.dtX810EC.X810_EC9_BarColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Boolean)
                End Try
            End Get
            Set
                If (value = false) Then
                    Me(Me.dtX810EC.X810_EC9_BarColumn)  = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX810EC.X810_EC9_BarColumn)  = value
                End If
            End Set
        End Property
        
        Public Property X810_EC10_Bar As Boolean
            Get
                Try 
                    Return CType(Me(Me.dtX810EC.X810_EC10_BarColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Boolean)
                End Try
            End Get
            Set
                If (value = false) Then
                    Me(Me.dtX810EC.X810_EC10_BarColumn)  = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX810EC.X810_EC10_BarColumn)  = value
                End If
            End Set
        End Property
        
        Public Property X810_EC11_Bar As String
            Get
                Try 
                    Return CType(Me(Me.dtX810EC.X810_EC11_BarColumn),String)
                Catch e As Global.System.InvalidCastException
                    Return CType("",String)
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX810EC.X810_EC11_BarColumn)  = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX810EC.X810_EC11_BarColumn)  = Left(value,1)
                End If
            End Set
        End Property
        
        Public Property X810_EC8_EccPreg As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX810EC.X810_EC8_EccPregColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX810EC.X810_EC8_EccPregColumn)  = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX810EC.X810_EC8_EccPregColumn)  = value
                End If
            End Set
        End Property
        
        Public Property X810_EC8_Dec As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX810EC.X810_EC8_DecColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX810EC.X810_EC8_DecColumn)  = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX810EC.X810_EC8_DecColumn)  = value
                End If
            End Set
        End Property
        
        Public Property X810_EC8_Man As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX810EC.X810_EC8_ManColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX810EC.X810_EC8_ManColumn)  = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX810EC.X810_EC8_ManColumn)  = value
                End If
            End Set
        End Property
        
        Public Property X810_EC8_ValFis As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX810EC.X810_EC8_ValFisColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX810EC.X810_EC8_ValFisColumn)  = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX810EC.X810_EC8_ValFisColumn)  = value
                End If
            End Set
        End Property
        
        Public Property X810_EC9_EccPreg As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX810EC.X810_EC9_EccPregColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX810EC.X810_EC9_EccPregColumn)  = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX810EC.X810_EC9_EccPregColumn)  = value
                End If
            End Set
        End Property
        
        Public Property X810_EC9_Dec As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX810EC.X810_EC9_DecColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX810EC.X810_EC9_DecColumn)  = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX810EC.X810_EC9_DecColumn)  = value
                End If
            End Set
        End Property
        
        Public Property X810_EC9_Man As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX810EC.X810_EC9_ManColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX810EC.X810_EC9_ManColumn)  = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX810EC.X810_EC9_ManColumn)  = value
                End If
            End Set
        End Property
        
    End Class
    
End Class

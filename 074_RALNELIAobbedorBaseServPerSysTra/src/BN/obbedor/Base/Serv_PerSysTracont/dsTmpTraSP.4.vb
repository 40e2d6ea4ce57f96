Option Strict Off
Option Explicit On

Imports RALNELIA.obbedor.Base.Serv_PerSysTracont
Imports System
Imports System.Data

Namespace Global.BN.obbedor.Base.Serv_PerSysTracont
Partial Public Class dsTmpTraSP
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class X810ECRow
        Inherits System.Data.DataRow
        
        ''' <summary>
        ''' Every property below finds bridator cell through the column objects of this table. It must
        ''' refer to the table that owns this row before any property is read or written. Otherwise
        ''' the lookup raises NullReferenceException, which none of the Catch blocks handle.
        ''' </summary>
        Private dtX810EC As X810ECDataTable
        
        ''' <summary>
        ''' All Decimal properties of this row share one rule: an empty cell reads as 0, and
        ''' assigning 0 empties the cell. For example, assigning 12.50 stores 12.50 and reads back
        ''' 12.50, while assigning 0 stores DBNull and reads back 0. So a figure of zero and a cell
        ''' that was never filled cannot be told apart through the row.
        ''' </summary>
        Public Property X810_EC9_ValFis() As Decimal
            Get
                ' Only InvalidCastException is caught. Converting DBNull.Value to Decimal raises
                ' it, and with Option Strict Off so does a string cell that does not parse as a
                ' number. Any other exception, such as OverflowException, reaches the caller.
                Try 
                    Return CType(Me(Me.dtX810EC.X810_EC9_ValFisColumn),Decimal)
                Catch e As System.InvalidCastException
                    ' CType(Nothing, Decimal) is the default 0D, so an empty or unconvertible cell
                    ' reads as zero instead of failing.
                    Return CType(Nothing,Decimal)
                End Try
            End Get
            Set
                ' The Decimal is compared with the Integer literal 0 after widening, so 0D and
                ' 0.00D both count as zero and clear the cell. Negative values are not zero and
                ' are stored as given.
                If (value = 0) Then
                    ' Clearing needs the column to allow DBNull. If bridator AllowDBNull is False,
                    ' ADO.NET raises NoNullAllowedException on this assignment, so a caller
                    ' setting 0 would get an exception instead of an empty cell.
                    Me(Me.dtX810EC.X810_EC9_ValFisColumn) = System.Convert.DBNull
                Else
                    ' Only exact zero is cleared. Any other value, including a negative one, is
                    ' written as is, so after this branch the cell never holds a zero.
                    Me(Me.dtX810EC.X810_EC9_ValFisColumn) = value
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' The EC10 figures below (EccPreg, Dec, Man, ValFis) each keep the same read and write
        ''' rule as X810_EC9_ValFis. Each setter touches only bridator own column, so clearing one figure
        ''' leaves the others in the group unchanged.
        ''' </summary>
        Public Property X810_EC10_EccPreg() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX810EC.X810_EC10_EccPregColumn),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(Nothing,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX810EC.X810_EC10_EccPregColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX810EC.X810_EC10_EccPregColumn) = value
                End If
            End Set
        End Property
        
        Public Property X810_EC10_Dec() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX810EC.X810_EC10_DecColumn),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(Nothing,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX810EC.X810_EC10_DecColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX810EC.X810_EC10_DecColumn) = value
                End If
            End Set
        End Property
        
        Public Property X810_EC10_Man() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX810EC.X810_EC10_ManColumn),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(Nothing,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX810EC.X810_EC10_ManColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX810EC.X810_EC10_ManColumn) = value
                End If
            End Set
        End Property
        
        Public Property X810_EC10_ValFis() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX810EC.X810_EC10_ValFisColumn),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(Nothing,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX810EC.X810_EC10_ValFisColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX810EC.X810_EC10_ValFisColumn) = value
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' The EC11 figures follow the same rule. Reading any of them from a fresh row returns 0
        ''' without raising an exception, because the cell starts empty and the Catch turns the
        ''' failed conversion into 0.
        ''' </summary>
        Public Property X810_EC11_EccPreg() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX810EC.X810_EC11_EccPregColumn),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(Nothing,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX810EC.X810_EC11_EccPregColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX810EC.X810_EC11_EccPregColumn) = value
                End If
            End Set
        End Property
        
        Public Property X810_EC11_Dec() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX810EC.X810_EC11_DecColumn),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(Nothing,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX810EC.X810_EC11_DecColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX810EC.X810_EC11_DecColumn) = value
                End If
            End Set
        End Property
        
        Public Property X810_EC11_Man() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX810EC.X810_EC11_ManColumn),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(Nothing,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX810EC.X810_EC11_ManColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX810EC.X810_EC11_ManColumn) = value
                End If
            End Set
        End Property
        
        Public Property X810_EC11_ValFis() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX810EC.X810_EC11_ValFisColumn),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(Nothing,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX810EC.X810_EC11_ValFisColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX810EC.X810_EC11_ValFisColumn) = value
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' The flags EC13 to EC18 mirror the Decimal rule: an empty cell reads False, and assigning
        ''' False empties it. For example, assigning True stores True and reads True, while
        ''' assigning False stores DBNull and reads False. As a result, only True is ever written to
        ''' these columns through the row, and "no" cannot be told apart from "not set".
        ''' </summary>
        Public Property X810_EC13_Bar() As Boolean
            Get
                Try 
                    ' With Option Strict Off, a cell holding a nonzero number converts to True and
                    ' zero to False. A string such as "True" is parsed, while text that does not
                    ' parse raises InvalidCastException and reads as False.
                    Return CType(Me(Me.dtX810EC.X810_EC13_BarColumn),Boolean)
                Catch e As System.InvalidCastException
                    ' CType(Nothing, Boolean) is False, the default of the type, so a failed read
                    ' never raises an exception to the caller.
                    Return CType(Nothing,Boolean)
                End Try
            End Get
            Set
                ' There is no third state. Any False, whether set on purpose or by default, leaves
                ' the cell as DBNull.
                If (value = False) Then
                    Me(Me.dtX810EC.X810_EC13_BarColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX810EC.X810_EC13_BarColumn) = value
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Each flag is stored in bridator own column and is independent of the figures with the same
        ''' number. Setting X810_EC14_Bar to False does not clear X810_EC14_Dec or any other EC14
        ''' figure.
        ''' </summary>
        Public Property X810_EC14_Bar() As Boolean
            Get
                Try 
                    Return CType(Me(Me.dtX810EC.X810_EC14_BarColumn),Boolean)
                Catch e As System.InvalidCastException
                    Return CType(Nothing,Boolean)
                End Try
            End Get
            Set
                If (value = False) Then
                    Me(Me.dtX810EC.X810_EC14_BarColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX810EC.X810_EC14_BarColumn) = value
                End If
            End Set
        End Property
        
        Public Property X810_EC15_Bar() As Boolean
            Get
                Try 
                    Return CType(Me(Me.dtX810EC.X810_EC15_BarColumn),Boolean)
                Catch e As System.InvalidCastException
                    Return CType(Nothing,Boolean)
                End Try
            End Get
            Set
                If (value = False) Then
                    Me(Me.dtX810EC.X810_EC15_BarColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX810EC.X810_EC15_BarColumn) = value
                End If
            End Set
        End Property
        
        Public Property X810_EC16_Bar() As Boolean
            Get
                Try 
                    Return CType(Me(Me.dtX810EC.X810_EC16_BarColumn),Boolean)
                Catch e As System.InvalidCastException
                    Return CType(Nothing,Boolean)
                End Try
            End Get
            Set
                If (value = False) Then
                    Me(Me.dtX810EC.X810_EC16_BarColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX810EC.X810_EC16_BarColumn) = value
                End If
            End Set
        End Property
        
        Public Property X810_EC17_Bar() As Boolean
            Get
                Try 
                    Return CType(Me(Me.dtX810EC.X810_EC17_BarColumn),Boolean)
                Catch e As System.InvalidCastException
                    Return CType(Nothing,Boolean)
                End Try
            End Get
            Set
                If (value = False) Then
                    Me(Me.dtX810EC.X810_EC17_BarColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX810EC.X810_EC17_BarColumn) = value
                End If
            End Set
        End Property
        
        Public Property X810_EC18_Bar() As Boolean
            Get
                Try 
                    Return CType(Me(Me.dtX810EC.X810_EC18_BarColumn),Boolean)
                Catch e As System.InvalidCastException
                    Return CType(Nothing,Boolean)
                End Try
            End Get
            Set
                If (value = False) Then
                    Me(Me.dtX810EC.X810_EC18_BarColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX810EC.X810_EC18_BarColumn) = value
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' The EC13 figures follow the same zero-clears rule as the EC10 and EC11 groups. Setting
        ''' X810_EC13_Bar does not write to these columns, and these setters do not write to the
        ''' flag, so code that needs them to agree has to set both.
        ''' </summary>
        Public Property X810_EC13_EccPreg() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX810EC.X810_EC13_EccPregColumn),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(Nothing,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX810EC.X810_EC13_EccPregColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX810EC.X810_EC13_EccPregColumn) = value
                End If
            End Set
        End Property
        
        Public Property X810_EC13_Dec() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX810EC.X810_EC13_DecColumn),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(Nothing,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX810EC.X810_EC13_DecColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX810EC.X810_EC13_DecColumn) = value
                End If
            End Set
        End Property
        
        Public Property X810_EC13_Man() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX810EC.X810_EC13_ManColumn),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(Nothing,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX810EC.X810_EC13_ManColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX810EC.X810_EC13_ManColumn) = value
                End If
            End Set
        End Property
        
        Public Property X810_EC13_ValFis() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX810EC.X810_EC13_ValFisColumn),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(Nothing,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX810EC.X810_EC13_ValFisColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX810EC.X810_EC13_ValFisColumn) = value
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' The EC14 figures follow the same rule. Reading one as 0 only tells you that the cell is
        ''' empty or unconvertible, not that a zero was entered.
        ''' </summary>
        Public Property X810_EC14_EccPreg() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX810EC.X810_EC14_EccPregColumn),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(Nothing,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX810EC.X810_EC14_EccPregColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX810EC.X810_EC14_EccPregColumn) = value
                End If
            End Set
        End Property
        
        Public Property X810_EC14_Dec() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX810EC.X810_EC14_DecColumn),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(Nothing,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX810EC.X810_EC14_DecColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX810EC.X810_EC14_DecColumn) = value
                End If
            End Set
        End Property
        
        Public Property X810_EC14_Man() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX810EC.X810_EC14_ManColumn),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(Nothing,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX810EC.X810_EC14_ManColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX810EC.X810_EC14_ManColumn) = value
                End If
            End Set
        End Property
        
        Public Property X810_EC14_ValFis() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX810EC.X810_EC14_ValFisColumn),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(Nothing,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX810EC.X810_EC14_ValFisColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX810EC.X810_EC14_ValFisColumn) = value
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' The EC15 figures follow the same rule. Passing 0 to clear a figure is the only way to
        ''' empty the cell through these properties, since the setters accept no DBNull or Nothing.
        ''' </summary>
        Public Property X810_EC15_EccPreg() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX810EC.X810_EC15_EccPregColumn),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(Nothing,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX810EC.X810_EC15_EccPregColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX810EC.X810_EC15_EccPregColumn) = value
                End If
            End Set
        End Property
        
        Public Property X810_EC15_Dec() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX810EC.X810_EC15_DecColumn),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(Nothing,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX810EC.X810_EC15_DecColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX810EC.X810_EC15_DecColumn) = value
                End If
            End Set
        End Property
        
        Public Property X810_EC15_Man() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX810EC.X810_EC15_ManColumn),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(Nothing,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX810EC.X810_EC15_ManColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX810EC.X810_EC15_ManColumn) = value
                End If
            End Set
        End Property
        
        Public Property X810_EC15_ValFis() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX810EC.X810_EC15_ValFisColumn),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(Nothing,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX810EC.X810_EC15_ValFisColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX810EC.X810_EC15_ValFisColumn) = value
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' The EC16 figures follow the same rule. A value with trailing zeros such as 3.10 is
        ''' written as is, since only exact zero is replaced.
        ''' </summary>
        Public Property X810_EC16_EccPreg() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX810EC.X810_EC16_EccPregColumn),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(Nothing,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX810EC.X810_EC16_EccPregColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX810EC.X810_EC16_EccPregColumn) = value
                End If
            End Set
        End Property
        
        Public Property X810_EC16_Dec() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX810EC.X810_EC16_DecColumn),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(Nothing,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX810EC.X810_EC16_DecColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX810EC.X810_EC16_DecColumn) = value
                End If
            End Set
        End Property
        
        Public Property X810_EC16_Man() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX810EC.X810_EC16_ManColumn),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(Nothing,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX810EC.X810_EC16_ManColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX810EC.X810_EC16_ManColumn) = value
                End If
            End Set
        End Property
        
        Public Property X810_EC16_ValFis() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX810EC.X810_EC16_ValFisColumn),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(Nothing,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX810EC.X810_EC16_ValFisColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX810EC.X810_EC16_ValFisColumn) = value
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' The EC17 figures follow the same rule and are the last group in the row. Any new figure
        ''' or flag column added here needs the same Try/Catch read and zero-clearing write to
        ''' behave like the rest.
        ''' </summary>
        Public Property X810_EC17_EccPreg() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX810EC.X810_EC17_EccPregColumn),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(Nothing,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX810EC.X810_EC17_EccPregColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX810EC.X810_EC17_EccPregColumn) = value
                End If
            End Set
        End Property
        
        Public Property X810_EC17_Dec() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX810EC.X810_EC17_DecColumn),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(Nothing,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX810EC.X810_EC17_DecColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX810EC.X810_EC17_DecColumn) = value
                End If
            End Set
        End Property
        
        Public Property X810_EC17_Man() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX810EC.X810_EC17_ManColumn),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(Nothing,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX810EC.X810_EC17_ManColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX810EC.X810_EC17_ManColumn) = value
                End If
            End Set
        End Property
        
        Public Property X810_EC17_ValFis() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX810EC.X810_EC17_ValFisColumn),Decimal)
                Catch e As System.InvalidCastException
                    Return CType(Nothing,Decimal)
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX810EC.X810_EC17_ValFisColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX810EC.X810_EC17_ValFisColumn) = value
                End If
            End Set
        End Property
        
    End Class
    
End Class
End Namespace

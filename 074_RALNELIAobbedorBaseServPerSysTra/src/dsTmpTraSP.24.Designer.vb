Option Strict Off
Option Explicit On

Partial Public Class dsTmpTraSP
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class X809ACForRow
        Inherits Global.System.Data.DataRow
        
        Private dtX809ACFor As X809ACForDataTable
        
        Public Property X809_CodFisF() As String
            Get
                Try 
                    Return CType(Me(Me.dtX809ACFor.X809_CodFisFColumn),String)
                Catch e As Global.System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX809ACFor.X809_CodFisFColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX809ACFor.X809_CodFisFColumn) = Global.Microsoft.VisualBasic.Left(value, 16)
                End If
            End Set
        End Property
        
        Public Property X809_Cognome() As String
            Get
                Try 
                    Return CType(Me(Me.dtX809ACFor.X809_CognomeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX809ACFor.X809_CognomeColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX809ACFor.X809_CognomeColumn) = Global.Microsoft.VisualBasic.Left(value, 40)
                End If
            End Set
        End Property
        
        Public Property X809_Nome() As String
            Get
                Try 
                    Return CType(Me(Me.dtX809ACFor.X809_NomeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX809ACFor.X809_NomeColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX809ACFor.X809_NomeColumn) = Global.Microsoft.VisualBasic.Left(value, 18)
                End If
            End Set
        End Property
        
        Public Property X809_Sesso() As String
            Get
                Try 
                    Return CType(Me(Me.dtX809ACFor.X809_SessoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX809ACFor.X809_SessoColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX809ACFor.X809_SessoColumn) = Global.Microsoft.VisualBasic.Left(value, 1)
                End If
            End Set
        End Property
        
        Public Property X809_DatNas() As Date
            Get
                Try 
                    Return CType(Me(Me.dtX809ACFor.X809_DatNasColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Return New Date(0)
                End Try
            End Get
            Set
                If (value = New Date(0)) Then
                    Me(Me.dtX809ACFor.X809_DatNasColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX809ACFor.X809_DatNasColumn) = value
                End If
            End Set
        End Property
        
        Public Property X809_CodComNas() As String
            Get
                Try 
                    Return CType(Me(Me.dtX809ACFor.X809_CodComNasColumn),String)
                Catch e As Global.System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX809ACFor.X809_CodComNasColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX809ACFor.X809_CodComNasColumn) = Global.Microsoft.VisualBasic.Left(value, 4)
                End If
            End Set
        End Property
        
        Public Property X809_ComNas() As String
            Get
                Try 
                    Return CType(Me(Me.dtX809ACFor.X809_ComNasColumn),String)
                Catch e As Global.System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX809ACFor.X809_ComNasColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX809ACFor.X809_ComNasColumn) = Global.Microsoft.VisualBasic.Left(value, 28)
                End If
            End Set
        End Property
        
        Public Property X809_ProNas() As String
            Get
                Try 
                    Return CType(Me(Me.dtX809ACFor.X809_ProNasColumn),String)
                Catch e As Global.System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX809ACFor.X809_ProNasColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX809ACFor.X809_ProNasColumn) = Global.Microsoft.VisualBasic.Left(value, 2)
                End If
            End Set
        End Property
        
        Public Property X809_ImpAcq() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX809ACFor.X809_ImpAcqColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return 0
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX809ACFor.X809_ImpAcqColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX809ACFor.X809_ImpAcqColumn) = value
                End If
            End Set
        End Property
        
        Public Property X809_CodEst() As String
            Get
                Try 
                    Return CType(Me(Me.dtX809ACFor.X809_CodEstColumn),String)
                Catch e As Global.System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX809ACFor.X809_CodEstColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX809ACFor.X809_CodEstColumn) = Global.Microsoft.VisualBasic.Left(value, 3)
                End If
            End Set
        End Property
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Diagnostics.DebuggerStepThrough()> _
    Partial Public Class X810ECDataTable
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataTableBase
        Implements Global.System.Collections.IEnumerable
        
        Private dcX810_DB7502024TCO As Global.System.Data.DataColumn
        
        Private dcX810_FLAG As Global.System.Data.DataColumn
        
        Private dcX810_Chiave As Global.System.Data.DataColumn
        
        Private dcX810_CodFis As Global.System.Data.DataColumn
        
        Private dcX810_SubIns As Global.System.Data.DataColumn
        
        Private dcX810_IniPer As Global.System.Data.DataColumn
        
        Private dcX810_FinPer As Global.System.Data.DataColumn
        
        Private dcX810_Simulazione As Global.System.Data.DataColumn
        
        Private dcX810_TipoDich As Global.System.Data.DataColumn
        
        Private dcX810_EC1_Bar As Global.System.Data.DataColumn
        
        Private dcX810_EC2_Bar As Global.System.Data.DataColumn
        
        Private dcX810_EC3_Bar As Global.System.Data.DataColumn
        
        Private dcX810_EC4_Bar As Global.System.Data.DataColumn
        
        Private dcX810_EC5_Bar As Global.System.Data.DataColumn
        
        Private dcX810_EC6_Bar As Global.System.Data.DataColumn
        
        Private dcX810_EC1_EccPreg As Global.System.Data.DataColumn
        
        Private dcX810_EC1_Dec As Global.System.Data.DataColumn
        
        Private dcX810_EC1_ValCiv As Global.System.Data.DataColumn
        
        Private dcX810_EC1_ValFis As Global.System.Data.DataColumn
        
        Private dcX810_EC2_EccPreg As Global.System.Data.DataColumn
        
        Private dcX810_EC2_Dec As Global.System.Data.DataColumn
        
        Private dcX810_EC2_ValCiv As Global.System.Data.DataColumn
        
        Private dcX810_EC2_ValFis As Global.System.Data.DataColumn
        
        Private dcX810_EC3_EccPreg As Global.System.Data.DataColumn
        
        Private dcX810_EC3_Dec As Global.System.Data.DataColumn
        
        Private dcX810_EC3_ValCiv As Global.System.Data.DataColumn
        
        Private dcX810_EC3_ValFis As Global.System.Data.DataColumn
        
        Private dcX810_EC4_EccPreg As Global.System.Data.DataColumn
        
        Private dcX810_EC4_Dec As Global.System.Data.DataColumn
        
        Private dcX810_EC4_ValCiv As Global.System.Data.DataColumn
        
        Private dcX810_EC4_ValFis As Global.System.Data.DataColumn
        
        Private dcX810_EC5_EccPreg As Global.System.Data.DataColumn
        
        Private dcX810_EC5_Dec As Global.System.Data.DataColumn
        
        Private dcX810_EC5_ValCiv As Global.System.Data.DataColumn
        
        Private dcX810_EC5_ValFis As Global.System.Data.DataColumn
        
        Private dcX810_EC6_EccPreg As Global.System.Data.DataColumn
        
        Private dcX810_EC6_Dec As Global.System.Data.DataColumn
        
        Private dcX810_EC6_ValCiv As Global.System.Data.DataColumn
        
        Private dcX810_EC6_ValFis As Global.System.Data.DataColumn
        
        Private dcX810_EC4_EccResMarchi As Global.System.Data.DataColumn
        
        Private dcX810_EC6_EccResMarchi As Global.System.Data.DataColumn
        
        Private dcX810_EC8_Bar As Global.System.Data.DataColumn
        
        Private dcX810_EC9_Bar As Global.System.Data.DataColumn
        
        Private dcX810_EC10_Bar As Global.System.Data.DataColumn
        
        Private dcX810_EC11_Bar As Global.System.Data.DataColumn
        
        Private dcX810_EC8_EccPreg As Global.System.Data.DataColumn
        
        Private dcX810_EC8_Dec As Global.System.Data.DataColumn
        
        Private dcX810_EC8_Man As Global.System.Data.DataColumn
        
        Private dcX810_EC8_ValFis As Global.System.Data.DataColumn
        
        Private dcX810_EC9_EccPreg As Global.System.Data.DataColumn
        
        Private dcX810_EC9_Dec As Global.System.Data.DataColumn
        
        Private dcX810_EC9_Man As Global.System.Data.DataColumn
        
        Private dcX810_EC9_ValFis As Global.System.Data.DataColumn
        
        Private dcX810_EC10_EccPreg As Global.System.Data.DataColumn
        
        Private dcX810_EC10_Dec As Global.System.Data.DataColumn
        
        Private dcX810_EC10_Man As Global.System.Data.DataColumn
        
        Private dcX810_EC10_ValFis As Global.System.Data.DataColumn
        
        Private dcX810_EC11_EccPreg As Global.System.Data.DataColumn
        
        Private dcX810_EC11_Dec As Global.System.Data.DataColumn
        
        Private dcX810_EC11_Man As Global.System.Data.DataColumn
        
        Private dcX810_EC11_ValFis As Global.System.Data.DataColumn
        
        Private dcX810_EC13_Bar As Global.System.Data.DataColumn
        
        Private dcX810_EC14_Bar As Global.System.Data.DataColumn
        
        Private dcX810_EC15_Bar As Global.System.Data.DataColumn
        
        Private dcX810_EC16_Bar As Global.System.Data.DataColumn
        
        Private dcX810_EC17_Bar As Global.System.Data.DataColumn
        
        Private dcX810_EC18_Bar As Global.System.Data.DataColumn
        
        Private dcX810_EC13_EccPreg As Global.System.Data.DataColumn
        
        Private dcX810_EC13_Dec As Global.System.Data.DataColumn
        
        Private dcX810_EC13_Man As Global.System.Data.DataColumn
        
        Private dcX810_EC13_ValFis As Global.System.Data.DataColumn
        
        Private dcX810_EC14_EccPreg As Global.System.Data.DataColumn
        
        Private dcX810_EC14_Dec As Global.System.Data.DataColumn
        
        Private dcX810_EC14_Man As Global.System.Data.DataColumn
        
        Private dcX810_EC14_ValFis As Global.System.Data.DataColumn
        
        Private dcX810_EC15_EccPreg As Global.System.Data.DataColumn
        
        Private dcX810_EC15_Dec As Global.System.Data.DataColumn
        
        Private dcX810_EC15_Man As Global.System.Data.DataColumn
        
        Private dcX810_EC15_ValFis As Global.System.Data.DataColumn
        
        Private dcX810_EC16_EccPreg As Global.System.Data.DataColumn
        
        Private dcX810_EC16_Dec As Global.System.Data.DataColumn
        
        Private dcX810_EC16_Man As Global.System.Data.DataColumn
        
        Private dcX810_EC16_ValFis As Global.System.Data.DataColumn
        
        Private dcX810_EC17_EccPreg As Global.System.Data.DataColumn
        
        Private dcX810_EC17_Dec As Global.System.Data.DataColumn
        
        Private dcX810_EC17_Man As Global.System.Data.DataColumn
        
        Private dcX810_EC17_ValFis As Global.System.Data.DataColumn
        
        Private dcX810_EC18_EccPreg As Global.System.Data.DataColumn
        
        Private dcX810_EC18_Dec As Global.System.Data.DataColumn
        
        Private dcX810_EC18_Man As Global.System.Data.DataColumn
        
        Private dcX810_EC18_ValFis As Global.System.Data.DataColumn
        
        Friend Sub New()
            MyBase.New("X810EC")
            Me.InitClass
            Me.NomeDatabase = ""
            Me.OrdineAggiornamento = 0
        End Sub
        
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table.TableName)
            Me.NomeDatabase = ""
            Me.OrdineAggiornamento = 0
        End Sub
        
        Friend Sub InitVars()
            Me.dcX810_DB7502024TCO = MyBase.Columns("X810_DB7502024TCO")
            Me.dcX810_FLAG = MyBase.Columns("X810_FLAG")
            Me.dcX810_Chiave = MyBase.Columns("X810_Chiave")
            Me.dcX810_CodFis = MyBase.Columns("X810_CodFis")
            Me.dcX810_SubIns = MyBase.Columns("X810_SubIns")
            Me.dcX810_IniPer = MyBase.Columns("X810_IniPer")
            Me.dcX810_FinPer = MyBase.Columns("X810_FinPer")
            Me.dcX810_Simulazione = MyBase.Columns("X810_Simulazione")
            Me.dcX810_TipoDich = MyBase.Columns("X810_TipoDich")
            Me.dcX810_EC1_Bar = MyBase.Columns("X810_EC1_Bar")
            Me.dcX810_EC2_Bar = MyBase.Columns("X810_EC2_Bar")
            Me.dcX810_EC3_Bar = MyBase.Columns("X810_EC3_Bar")
            Me.dcX810_EC4_Bar = MyBase.Columns("X810_EC4_Bar")
            Me.dcX810_EC5_Bar = MyBase.Columns("X810_EC5_Bar")
            Me.dcX810_EC6_Bar = MyBase.Columns("X810_EC6_Bar")
            Me.dcX810_EC1_EccPreg = MyBase.Columns("X810_EC1_EccPreg")
            Me.dcX810_EC1_Dec = MyBase.Columns("X810_EC1_Dec")
            Me.dcX810_EC1_ValCiv = MyBase.Columns("X810_EC1_ValCiv")
            Me.dcX810_EC1_ValFis = MyBase.Columns("X810_EC1_ValFis")
            Me.dcX810_EC2_EccPreg = MyBase.Columns("X810_EC2_EccPreg")
            Me.dcX810_EC2_Dec = MyBase.Columns("X810_EC2_Dec")
            Me.dcX810_EC2_ValCiv = MyBase.Columns("X810_EC2_ValCiv")
            Me.dcX810_EC2_ValFis = MyBase.Columns("X810_EC2_ValFis")
            Me.dcX810_EC3_EccPreg = MyBase.Columns("X810_EC3_EccPreg")
            Me.dcX810_EC3_Dec = MyBase.Columns("X810_EC3_Dec")
            Me.dcX810_EC3_ValCiv = MyBase.Columns("X810_EC3_ValCiv")
            Me.dcX810_EC3_ValFis = MyBase.Columns("X810_EC3_ValFis")
            Me.dcX810_EC4_EccPreg = MyBase.Columns("X810_EC4_EccPreg")
            Me.dcX810_EC4_Dec = MyBase.Columns("X810_EC4_Dec")
            Me.dcX810_EC4_ValCiv = MyBase.Columns("X810_EC4_ValCiv")
            Me.dcX810_EC4_ValFis = MyBase.Columns("X810_EC4_ValFis")
            Me.dcX810_EC5_EccPreg = MyBase.Columns("X810_EC5_EccPreg")
            Me.dcX810_EC5_Dec = MyBase.Columns("X810_EC5_Dec")
            Me.dcX810_EC5_ValCiv = MyBase.Columns("X810_EC5_ValCiv")
            Me.dcX810_EC5_ValFis = MyBase.Columns("X810_EC5_ValFis")
            Me.dcX810_EC6_EccPreg = MyBase.Columns("X810_EC6_EccPreg")
            Me.dcX810_EC6_Dec = MyBase.Columns("X810_EC6_Dec")
            Me.dcX810_EC6_ValCiv = MyBase.Columns("X810_EC6_ValCiv")
            Me.dcX810_EC6_ValFis = MyBase.Columns("X810_EC6_ValFis")
            Me.dcX810_EC4_EccResMarchi = MyBase.Columns("X810_EC4_EccResMarchi")
            Me.dcX810_EC6_EccResMarchi = MyBase.Columns("X810_EC6_EccResMarchi")
            Me.dcX810_EC8_Bar = MyBase.Columns("X810_EC8_Bar")
            Me.dcX810_EC9_Bar = MyBase.Columns("X810_EC9_Bar")
            Me.dcX810_EC10_Bar = MyBase.Columns("X810_EC10_Bar")
            Me.dcX810_EC11_Bar = MyBase.Columns("X810_EC11_Bar")
            Me.dcX810_EC8_EccPreg = MyBase.Columns("X810_EC8_EccPreg")
            Me.dcX810_EC8_Dec = MyBase.Columns("X810_EC8_Dec")
            Me.dcX810_EC8_Man = MyBase.Columns("X810_EC8_Man")
            Me.dcX810_EC8_ValFis = MyBase.Columns("X810_EC8_ValFis")
            Me.dcX810_EC9_EccPreg = MyBase.Columns("X810_EC9_EccPreg")
            Me.dcX810_EC9_Dec = MyBase.Columns("X810_EC9_Dec")
            Me.dcX810_EC9_Man = MyBase.Columns("X810_EC9_Man")
            Me.dcX810_EC9_ValFis = MyBase.Columns("X810_EC9_ValFis")
            Me.dcX810_EC10_EccPreg = MyBase.Columns("X810_EC10_EccPreg")
            Me.dcX810_EC10_Dec = MyBase.Columns("X810_EC10_Dec")
            Me.dcX810_EC10_Man = MyBase.Columns("X810_EC10_Man")
            Me.dcX810_EC10_ValFis = MyBase.Columns("X810_EC10_ValFis")
            Me.dcX810_EC11_EccPreg = MyBase.Columns("X810_EC11_EccPreg")
            Me.dcX810_EC11_Dec = MyBase.Columns("X810_EC11_Dec")
            Me.dcX810_EC11_Man = MyBase.Columns("X810_EC11_Man")
            Me.dcX810_EC11_ValFis = MyBase.Columns("X810_EC11_ValFis")
            Me.dcX810_EC13_Bar = MyBase.Columns("X810_EC13_Bar")
            Me.dcX810_EC14_Bar = MyBase.Columns("X810_EC14_Bar")
            Me.dcX810_EC15_Bar = MyBase.Columns("X810_EC15_Bar")
            Me.dcX810_EC16_Bar = MyBase.Columns("X810_EC16_Bar")
            Me.dcX810_EC17_Bar = MyBase.Columns("X810_EC17_Bar")
            Me.dcX810_EC18_Bar = MyBase.Columns("X810_EC18_Bar")
            Me.dcX810_EC13_EccPreg = MyBase.Columns("X810_EC13_EccPreg")
            Me.dcX810_EC13_Dec = MyBase.Columns("X810_EC13_Dec")
            Me.dcX810_EC13_Man = MyBase.Columns("X810_EC13_Man")
            Me.dcX810_EC13_ValFis = MyBase.Columns("X810_EC13_ValFis")
            Me.dcX810_EC14_EccPreg = MyBase.Columns("X810_EC14_EccPreg")
            Me.dcX810_EC14_Dec = MyBase.Columns("X810_EC14_Dec")
            Me.dcX810_EC14_Man = MyBase.Columns("X810_EC14_Man")
            Me.dcX810_EC14_ValFis = MyBase.Columns("X810_EC14_ValFis")
            Me.dcX810_EC15_EccPreg = MyBase.Columns("X810_EC15_EccPreg")
            Me.dcX810_EC15_Dec = MyBase.Columns("X810_EC15_Dec")
            Me.dcX810_EC15_Man = MyBase.Columns("X810_EC15_Man")
            Me.dcX810_EC15_ValFis = MyBase.Columns("X810_EC15_ValFis")
            Me.dcX810_EC16_EccPreg = MyBase.Columns("X810_EC16_EccPreg")
            Me.dcX810_EC16_Dec = MyBase.Columns("X810_EC16_Dec")
            Me.dcX810_EC16_Man = MyBase.Columns("X810_EC16_Man")
            Me.dcX810_EC16_ValFis = MyBase.Columns("X810_EC16_ValFis")
            Me.dcX810_EC17_EccPreg = MyBase.Columns("X810_EC17_EccPreg")
            Me.dcX810_EC17_Dec = MyBase.Columns("X810_EC17_Dec")
            Me.dcX810_EC17_Man = MyBase.Columns("X810_EC17_Man")
            Me.dcX810_EC17_ValFis = MyBase.Columns("X810_EC17_ValFis")
            Me.dcX810_EC18_EccPreg = MyBase.Columns("X810_EC18_EccPreg")
            Me.dcX810_EC18_Dec = MyBase.Columns("X810_EC18_Dec")
            Me.dcX810_EC18_Man = MyBase.Columns("X810_EC18_Man")
            Me.dcX810_EC18_ValFis = MyBase.Columns("X810_EC18_ValFis")
        End Sub
        
    End Class
    
End Class

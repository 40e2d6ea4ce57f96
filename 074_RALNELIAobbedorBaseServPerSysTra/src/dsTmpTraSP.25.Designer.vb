Option Strict Off
Option Explicit On

Partial Public Class dsTmpTraSP
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class X810ECDataTable
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataTableBase
        Implements Global.System.Collections.IEnumerable
        
        Public ReadOnly Property X810_DB7502024TCOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX810_DB7502024TCO
            End Get
        End Property
        
        Public ReadOnly Property X810_FLAGColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX810_FLAG
            End Get
        End Property
        
        Public ReadOnly Property X810_ChiaveColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX810_Chiave
            End Get
        End Property
        
        Public ReadOnly Property X810_CodFisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX810_CodFis
            End Get
        End Property
        
        Public ReadOnly Property X810_SubInsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX810_SubIns
            End Get
        End Property
        
        Public ReadOnly Property X810_IniPerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX810_IniPer
            End Get
        End Property
        
        Public ReadOnly Property X810_FinPerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX810_FinPer
            End Get
        End Property
        
        Public ReadOnly Property X810_SimulazioneColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX810_Simulazione
            End Get
        End Property
        
        Public ReadOnly Property X810_TipoDichColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX810_TipoDich
            End Get
        End Property
        
        Public ReadOnly Property X810_EC1_BarColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX810_EC1_Bar
            End Get
        End Property
        
        Public ReadOnly Property X810_EC2_BarColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX810_EC2_Bar
            End Get
        End Property
        
        Public ReadOnly Property X810_EC3_BarColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX810_EC3_Bar
            End Get
        End Property
        
        Public ReadOnly Property X810_EC4_BarColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX810_EC4_Bar
            End Get
        End Property
        
        Public ReadOnly Property X810_EC5_BarColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX810_EC5_Bar
            End Get
        End Property
        
        Public ReadOnly Property X810_EC6_BarColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX810_EC6_Bar
            End Get
        End Property
        
        Public ReadOnly Property X810_EC1_EccPregColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX810_EC1_EccPreg
            End Get
        End Property
        
        Public ReadOnly Property X810_EC1_DecColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX810_EC1_Dec
            End Get
        End Property
        
        Public ReadOnly Property X810_EC1_ValCivColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX810_EC1_ValCiv
            End Get
        End Property
        
        Public ReadOnly Property X810_EC1_ValFisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX810_EC1_ValFis
            End Get
        End Property
        
        Public ReadOnly Property X810_EC2_EccPregColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX810_EC2_EccPreg
            End Get
        End Property
        
        Public ReadOnly Property X810_EC2_DecColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX810_EC2_Dec
            End Get
        End Property
        
        Public ReadOnly Property X810_EC2_ValCivColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX810_EC2_ValCiv
            End Get
        End Property
        
        Public ReadOnly Property X810_EC2_ValFisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX810_EC2_ValFis
            End Get
        End Property
        
        Public ReadOnly Property X810_EC3_EccPregColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX810_EC3_EccPreg
            End Get
        End Property
        
        Public ReadOnly Property X810_EC3_DecColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX810_EC3_Dec
            End Get
        End Property
        
        Public ReadOnly Property X810_EC3_ValCivColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX810_EC3_ValCiv
            End Get
        End Property
        
        Public ReadOnly Property X810_EC3_ValFisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX810_EC3_ValFis
            End Get
        End Property
        
        Public ReadOnly Property X810_EC4_EccPregColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX810_EC4_EccPreg
            End Get
        End Property
        
        Public ReadOnly Property X810_EC4_DecColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX810_EC4_Dec
            End Get
        End Property
        
        Public ReadOnly Property X810_EC4_ValCivColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX810_EC4_ValCiv
            End Get
        End Property
        
        Public ReadOnly Property X810_EC4_ValFisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX810_EC4_ValFis
            End Get
        End Property
        
        Public ReadOnly Property X810_EC5_EccPregColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX810_EC5_EccPreg
            End Get
        End Property
        
        Public ReadOnly Property X810_EC5_DecColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX810_EC5_Dec
            End Get
        End Property
        
        Public ReadOnly Property X810_EC5_ValCivColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX810_EC5_ValCiv
            End Get
        End Property
        
        Public ReadOnly Property X810_EC5_ValFisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX810_EC5_ValFis
            End Get
        End Property
        
        Public ReadOnly Property X810_EC6_EccPregColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX810_EC6_EccPreg
            End Get
        End Property
        
        Public ReadOnly Property X810_EC6_DecColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX810_EC6_Dec
            End Get
        End Property
        
        Public ReadOnly Property X810_EC6_ValCivColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX810_EC6_ValCiv
            End Get
        End Property
        
        Public ReadOnly Property X810_EC6_ValFisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX810_EC6_ValFis
            End Get
        End Property
        
        Public ReadOnly Property X810_EC4_EccResMarchiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX810_EC4_EccResMarchi
            End Get
        End Property
        
        Public ReadOnly Property X810_EC6_EccResMarchiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX810_EC6_EccResMarchi
            End Get
        End Property
        
        Public ReadOnly Property X810_EC8_BarColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX810_EC8_Bar
            End Get
        End Property
        
        Public ReadOnly Property X810_EC9_BarColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX810_EC9_Bar
            End Get
        End Property
        
        Public ReadOnly Property X810_EC10_BarColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX810_EC10_Bar
            End Get
        End Property
        
        Public ReadOnly Property X810_EC11_BarColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX810_EC11_Bar
            End Get
        End Property
        
        Public ReadOnly Property X810_EC8_EccPregColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX810_EC8_EccPreg
            End Get
        End Property
        
        Public ReadOnly Property X810_EC8_DecColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX810_EC8_Dec
            End Get
        End Property
        
        Public ReadOnly Property X810_EC8_ManColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX810_EC8_Man
            End Get
        End Property
        
        Public ReadOnly Property X810_EC8_ValFisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX810_EC8_ValFis
            End Get
        End Property
        
        Public ReadOnly Property X810_EC9_EccPregColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX810_EC9_EccPreg
            End Get
        End Property
        
        Public ReadOnly Property X810_EC9_DecColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX810_EC9_Dec
            End Get
        End Property
        
        Public ReadOnly Property X810_EC9_ManColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX810_EC9_Man
            End Get
        End Property
        
        Public ReadOnly Property X810_EC9_ValFisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX810_EC9_ValFis
            End Get
        End Property
        
        Public ReadOnly Property X810_EC10_EccPregColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX810_EC10_EccPreg
            End Get
        End Property
        
        Public ReadOnly Property X810_EC10_DecColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX810_EC10_Dec
            End Get
        End Property
        
        Public ReadOnly Property X810_EC10_ManColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX810_EC10_Man
            End Get
        End Property
        
        Public ReadOnly Property X810_EC10_ValFisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX810_EC10_ValFis
            End Get
        End Property
        
        Public ReadOnly Property X810_EC11_EccPregColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX810_EC11_EccPreg
            End Get
        End Property
        
        Public ReadOnly Property X810_EC11_DecColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX810_EC11_Dec
            End Get
        End Property
        
        Public ReadOnly Property X810_EC11_ManColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX810_EC11_Man
            End Get
        End Property
        
        Public ReadOnly Property X810_EC11_ValFisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX810_EC11_ValFis
            End Get
        End Property
        
        Public ReadOnly Property X810_EC13_BarColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX810_EC13_Bar
            End Get
        End Property
        
        Public ReadOnly Property X810_EC14_BarColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX810_EC14_Bar
            End Get
        End Property
        
        Public ReadOnly Property X810_EC15_BarColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX810_EC15_Bar
            End Get
        End Property
        
        Public ReadOnly Property X810_EC16_BarColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX810_EC16_Bar
            End Get
        End Property
        
        Public ReadOnly Property X810_EC17_BarColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX810_EC17_Bar
            End Get
        End Property
        
        Public ReadOnly Property X810_EC18_BarColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX810_EC18_Bar
            End Get
        End Property
        
        Public ReadOnly Property X810_EC13_EccPregColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX810_EC13_EccPreg
            End Get
        End Property
        
        Public ReadOnly Property X810_EC13_DecColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX810_EC13_Dec
            End Get
        End Property
        
        Public ReadOnly Property X810_EC13_ManColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX810_EC13_Man
            End Get
        End Property
        
        Public ReadOnly Property X810_EC13_ValFisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX810_EC13_ValFis
            End Get
        End Property
        
        Public ReadOnly Property X810_EC14_EccPregColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX810_EC14_EccPreg
            End Get
        End Property
        
        Public ReadOnly Property X810_EC14_DecColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX810_EC14_Dec
            End Get
        End Property
        
        Public ReadOnly Property X810_EC14_ManColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX810_EC14_Man
            End Get
        End Property
        
        Public ReadOnly Property X810_EC14_ValFisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX810_EC14_ValFis
            End Get
        End Property
        
        Public ReadOnly Property X810_EC15_EccPregColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX810_EC15_EccPreg
            End Get
        End Property
        
        Public ReadOnly Property X810_EC15_DecColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX810_EC15_Dec
            End Get
        End Property
        
        Public ReadOnly Property X810_EC15_ManColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX810_EC15_Man
            End Get
        End Property
        
        Public ReadOnly Property X810_EC15_ValFisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX810_EC15_ValFis
            End Get
        End Property
        
        Public ReadOnly Property X810_EC16_EccPregColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX810_EC16_EccPreg
            End Get
        End Property
        
        Public ReadOnly Property X810_EC16_DecColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX810_EC16_Dec
            End Get
        End Property
        
        Public ReadOnly Property X810_EC16_ManColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX810_EC16_Man
            End Get
        End Property
        
        Public ReadOnly Property X810_EC16_ValFisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX810_EC16_ValFis
            End Get
        End Property
        
        Public ReadOnly Property X810_EC17_EccPregColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX810_EC17_EccPreg
            End Get
        End Property
        
        Public ReadOnly Property X810_EC17_DecColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX810_EC17_Dec
            End Get
        End Property
        
        Public ReadOnly Property X810_EC17_ManColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX810_EC17_Man
            End Get
        End Property
        
        Public ReadOnly Property X810_EC17_ValFisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX810_EC17_ValFis
            End Get
        End Property
        
        Public ReadOnly Property X810_EC18_EccPregColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX810_EC18_EccPreg
            End Get
        End Property
        
        Public ReadOnly Property X810_EC18_DecColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX810_EC18_Dec
            End Get
        End Property
        
        Public ReadOnly Property X810_EC18_ManColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX810_EC18_Man
            End Get
        End Property
        
        Public ReadOnly Property X810_EC18_ValFisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX810_EC18_ValFis
            End Get
        End Property
        
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        Public Default ReadOnly Property Item(ByVal index As Integer) As X810ECRow
            Get
                Return CType(Me.Rows(index),X810ECRow)
            End Get
        End Property
        
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As X810ECDataTable = CType(MyBase.Clone,X810ECDataTable)
            cln.InitVars
            Return cln
        End Function
        
        Public Function NewX810ECRow() As X810ECRow
            Return CType(Me.NewRow,X810ECRow)
        End Function
        
        Public Sub RemoveX810ECRow(ByVal row As X810ECRow)
            Me.Rows.Remove(row)
        End Sub
        
        Public Sub AddX810ECRow(ByVal row As X810ECRow)
            Me.Rows.Add(row)
        End Sub
        
        Public Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New X810ECRow(builder)
        End Function
        
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(X810ECRow)
        End Function
        
        Public ReadOnly Property ExtTipoCampoOrg(ByVal dc As Global.System.Data.DataColumn) As Integer
            Get
                Return CType(dc.ExtendedProperties("ExtTipoCampoOrg"),Integer)
            End Get
        End Property
        
        Public ReadOnly Property ExtLenCampoOrg(ByVal dc As Global.System.Data.DataColumn) As Integer
            Get
                Return CType(dc.ExtendedProperties("ExtLenCampoOrg"),Integer)
            End Get
        End Property
        
        Public ReadOnly Property ExtLenDec(ByVal dc As Global.System.Data.DataColumn) As Integer
            Get
                Return CType(dc.ExtendedProperties("ExtLenDec"),Integer)
            End Get
        End Property
        
        Public ReadOnly Property ExtTipoValidita(ByVal dc As Global.System.Data.DataColumn) As Integer
            Get
                Return CType(dc.ExtendedProperties("ExtTipoValidita"),Integer)
            End Get
        End Property
        
        Public ReadOnly Property RetLenTab() As Integer
            Get
                Return 841
            End Get
        End Property 
        
        Public ReadOnly Property ExtDescrizioneOrg(ByVal dc As Global.System.Data.DataColumn) As String
            Get
                Return CType(dc.ExtendedProperties("ExtDescrizioneOrg"),String)
            End Get
        End Property
        
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.Diagnostics.DebuggerStepThrough()>  _
    Partial Public Class X810ECRow
        Inherits Global.System.Data.DataRow
        
        Private dtX810EC As X810ECDataTable
        
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.dtX810EC = CType(Me.Table,X810ECDataTable)
        End Sub
        
        Public Property X810_DB7502024TCO() As String
            Get
                Try 
                    Return CType(Me(Me.dtX810EC.X810_DB7502024TCOColumn),String)
                Catch e As Global.System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX810EC.X810_DB7502024TCOColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX810EC.X810_DB7502024TCOColumn) = Left(value, 0)
                End If
            End Set
        End Property
        
        Public Property X810_FLAG() As String
            Get
                Try 
                    Return CType(Me(Me.dtX810EC.X810_FLAGColumn),String)
                Catch e As Global.System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX810EC.X810_FLAGColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX810EC.X810_FLAGColumn) = Left(value, 1)
                End If
            End Set
        End Property
        
        Public Property X810_Chiave() As String
            Get
                Try 
                    Return CType(Me(Me.dtX810EC.X810_ChiaveColumn),String)
                Catch e As Global.System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX810EC.X810_ChiaveColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX810EC.X810_ChiaveColumn) = Left(value, 2)
                End If
            End Set
        End Property
        
        Public Property X810_CodFis() As String
            Get
                Try 
                    Return CType(Me(Me.dtX810EC.X810_CodFisColumn),String)
                Catch e As Global.System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX810EC.X810_CodFisColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX810EC.X810_CodFisColumn) = Left(value, 11)
                End If
            End Set
        End Property
        
        Public Property X810_SubIns() As String
            Get
                Try 
                    Return CType(Me(Me.dtX810EC.X810_SubInsColumn),String)
                Catch e As Global.System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX810EC.X810_SubInsColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX810EC.X810_SubInsColumn) = Left(value, 1)
                End If
            End Set
        End Property
        
        Public Property X810_IniPer() As Date
            Get
                Try 
                    Return CType(Me(Me.dtX810EC.X810_IniPerColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Return New Date(0)
                End Try
            End Get
            Set
                If (value = New Date(0)) Then
                    Me(Me.dtX810EC.X810_IniPerColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX810EC.X810_IniPerColumn) = value
                End If
            End Set
        End Property
        
        Public Property X810_FinPer() As Date
            Get
                Try 
                    Return CType(Me(Me.dtX810EC.X810_FinPerColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Return New Date(0)
                End Try
            End Get
            Set
                If (value = New Date(0)) Then
                    Me(Me.dtX810EC.X810_FinPerColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX810EC.X810_FinPerColumn) = value
                End If
            End Set
        End Property
        
        Public Property X810_Simulazione() As Boolean
            Get
                Try 
                    Return CType(Me(Me.dtX810EC.X810_SimulazioneColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Return false
                End Try
            End Get
            Set
                If (value = false) Then
                    Me(Me.dtX810EC.X810_SimulazioneColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX810EC.X810_SimulazioneColumn) = value
                End If
            End Set
        End Property
        
        Public Property X810_TipoDich() As String
            Get
                Try 
                    Return CType(Me(Me.dtX810EC.X810_TipoDichColumn),String)
                Catch e As Global.System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX810EC.X810_TipoDichColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX810EC.X810_TipoDichColumn) = Left(value, 1)
                End If
            End Set
        End Property
        
        Public Property X810_EC1_Bar() As Boolean
            Get
                Try 
                    Return CType(Me(Me.dtX810EC.X810_EC1_BarColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Return false
                End Try
            End Get
            Set
                If (value = false) Then
                    Me(Me.dtX810EC.X810_EC1_BarColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX810EC.X810_EC1_BarColumn) = value
                End If
            End Set
        End Property
        
        Public Property X810_EC2_Bar() As Boolean
            Get
                Try 
                    Return CType(Me(Me.dtX810EC.X810_EC2_BarColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Return false
                End Try
            End Get
            Set
                If (value = false) Then
                    Me(Me.dtX810EC.X810_EC2_BarColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX810EC.X810_EC2_BarColumn) = value
                End If
            End Set
        End Property
        
        Public Property X810_EC3_Bar() As Boolean
            Get
                Try 
                    Return CType(Me(Me.dtX810EC.X810_EC3_BarColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Return false
                End Try
            End Get
            Set
                If (value = false) Then
                    Me(Me.dtX810EC.X810_EC3_BarColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX810EC.X810_EC3_BarColumn) = value
                End If
            End Set
        End Property
        
        Public Property X810_EC4_Bar() As Boolean
            Get
                Try 
                    Return CType(Me(Me.dtX810EC.X810_EC4_BarColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Return false
                End Try
            End Get
            Set
                If (value = false) Then
                    Me(Me.dtX810EC.X810_EC4_BarColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX810EC.X810_EC4_BarColumn) = value
                End If
            End Set
        End Property
        
        Public Property X810_EC5_Bar() As Boolean
            Get
                Try 
                    Return CType(Me(Me.dtX810EC.X810_EC5_BarColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Return false
                End Try
            End Get
            Set
                If (value = false) Then
                    Me(Me.dtX810EC.X810_EC5_BarColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX810EC.X810_EC5_BarColumn) = value
                End If
            End Set
        End Property
        
        Public Property X810_EC6_Bar() As Boolean
            Get
                Try 
                    Return CType(Me(Me.dtX810EC.X810_EC6_BarColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Return false
                End Try
            End Get
            Set
                If (value = false) Then
                    Me(Me.dtX810EC.X810_EC6_BarColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX810EC.X810_EC6_BarColumn) = value
                End If
            End Set
        End Property
        
        Public Property X810_EC1_EccPreg() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX810EC.X810_EC1_EccPregColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return 0
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX810EC.X810_EC1_EccPregColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX810EC.X810_EC1_EccPregColumn) = value
                End If
            End Set
        End Property
        
        Public Property X810_EC1_Dec() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX810EC.X810_EC1_DecColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return 0
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX810EC.X810_EC1_DecColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX810EC.X810_EC1_DecColumn) = value
                End If
            End Set
        End Property
        
        Public Property X810_EC1_ValCiv() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX810EC.X810_EC1_ValCivColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return 0
                End Try
            End Get
            Set
                If (value = 0) Then
                    Me(Me.dtX810EC.X810_EC1_ValCivColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX810EC.X810_EC1_ValCivColumn) = value
                End If
            End Set
        End Property
        
    End Class
    
End Class

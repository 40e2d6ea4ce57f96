Partial Public Class dsTmpTraSP
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class X818IRAPDataTable
        Inherits Bridator.Framework.Base.Serv_DefBase.DataTableBase
        Implements System.Collections.IEnumerable
        
        Public ReadOnly Property X818_Filler02Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX818_Filler02
            End Get
        End Property
        
        Public ReadOnly Property X818_IS1c2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX818_IS1c2
            End Get
        End Property
        
        Public ReadOnly Property X818_Filler03Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX818_Filler03
            End Get
        End Property
        
        Public ReadOnly Property X818_Filler01Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX818_Filler01
            End Get
        End Property
        
        Public ReadOnly Property X818_Filler04Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX818_Filler04
            End Get
        End Property
        
        Public ReadOnly Property X818_Filler05Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX818_Filler05
            End Get
        End Property
        
        Public ReadOnly Property X818_Filler06Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX818_Filler06
            End Get
        End Property
        
        Public ReadOnly Property X818_IS4DiCuiAddColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX818_IS4DiCuiAdd
            End Get
        End Property
        
        Public ReadOnly Property X818_IS4c3Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX818_IS4c3
            End Get
        End Property
        
        Public ReadOnly Property X818_IS5c2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX818_IS5c2
            End Get
        End Property
        
        Public ReadOnly Property X818_Filler07Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX818_Filler07
            End Get
        End Property
        
        Public ReadOnly Property X818_Filler08Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX818_Filler08
            End Get
        End Property
        
        Public ReadOnly Property X818_Filler09Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX818_Filler09
            End Get
        End Property
        
        Public ReadOnly Property X818_LavStagColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX818_LavStag
            End Get
        End Property
        
        Public ReadOnly Property X818_DedCosResColumn() As Global.System.Data.DataColumn
            Get
                Return Me.dcX818_DedCosRes
            End Get
        End Property
        
        Public ReadOnly Property X818_IS9Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX818_IS9
            End Get
        End Property
        
        Public ReadOnly Property X818_IS11c2Column() As Global.System.Data.DataColumn
            Get
                Return Me.dcX818_IS11c2
            End Get
        End Property
        
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        Public Default ReadOnly Property Item(ByVal index As Integer) As X818IRAPRow
            Get
                Return CType(Me.Rows(index),X818IRAPRow)
            End Get
        End Property
        
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As X818IRAPDataTable = CType(MyBase.Clone,X818IRAPDataTable)
            cln.InitVars
            Return cln
        End Function
        
        Public Function NewX818IRAPRow() As X818IRAPRow
            Return CType(Me.NewRow,X818IRAPRow)
        End Function
        
        Public Sub RemoveX818IRAPRow(ByVal row As X818IRAPRow)
            Me.Rows.Remove(row)
        End Sub
        
        Public Sub AddX818IRAPRow(ByVal row As X818IRAPRow)
            Me.Rows.Add(row)
        End Sub
        
        Public Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New X818IRAPRow(builder)
        End Function
        
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(X818IRAPRow)
        End Function
        
        Public ReadOnly Property ExtTipoCampoOrg(ByVal dc As Global.System.Data.DataColumn) As Integer
            Get
                Dim Val As Object = dc.ExtendedProperties.Item("ExtTipoCampoOrg")
                Return CType(Val,Integer)
            End Get
        End Property
        
        Public ReadOnly Property ExtLenCampoOrg(ByVal dc As Global.System.Data.DataColumn) As Integer
            Get
                Dim Val As Object = dc.ExtendedProperties.Item("ExtLenCampoOrg")
                Return CType(Val,Integer)
            End Get
        End Property
        
        Public ReadOnly Property ExtLenDec(ByVal dc As Global.System.Data.DataColumn) As Integer
            Get
                Dim Val As Object = dc.ExtendedProperties.Item("ExtLenDec")
                Return CType(Val,Integer)
            End Get
        End Property
        
        Public ReadOnly Property ExtTipoValidita(ByVal dc As Global.System.Data.DataColumn) As Integer
            Get
                Dim Val As Object = dc.ExtendedProperties.Item("ExtTipoValidita")
                Return CType(Val,Integer)
            End Get
        End Property
        
        Public ReadOnly Property RetLenTab() As Integer
            Get
                Return 183
            End Get
        End Property
        
        Public ReadOnly Property ExtDescrizioneOrg(ByVal dc As Global.System.Data.DataColumn) As String
            Get
                Dim Val As Object = dc.ExtendedProperties.Item("ExtDescrizioneOrg")
                Return CType(Val,String)
            End Get
        End Property
    End Class
    
    <Global.System.Diagnostics.DebuggerStepThrough()>  _
    Public Class X818IRAPRow
        Inherits Global.System.Data.DataRow
        
        Private dtX818IRAP As X818IRAPDataTable
        
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.dtX818IRAP = CType(Me.Table,X818IRAPDataTable)
        End Sub
        
        Public Property X818_DB7502024TCO() As String
            Get
                Try 
                    Return CType(Me(Me.dtX818IRAP.X818_DB7502024TCOColumn),String)
                Catch e As Global.System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX818IRAP.X818_DB7502024TCOColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX818IRAP.X818_DB7502024TCOColumn) = Left(value, 0)
                End If
            End Set
        End Property
        
        Public Property X818_FLAG() As String
            Get
                Try 
                    Return CType(Me(Me.dtX818IRAP.X818_FLAGColumn),String)
                Catch e As Global.System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX818IRAP.X818_FLAGColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX818IRAP.X818_FLAGColumn) = Left(value, 1)
                End If
            End Set
        End Property
        
        Public Property X818_Chiave() As String
            Get
                Try 
                    Return CType(Me(Me.dtX818IRAP.X818_ChiaveColumn),String)
                Catch e As Global.System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX818IRAP.X818_ChiaveColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX818IRAP.X818_ChiaveColumn) = Left(value, 2)
                End If
            End Set
        End Property
        
        Public Property X818_CodFis() As String
            Get
                Try 
                    Return CType(Me(Me.dtX818IRAP.X818_CodFisColumn),String)
                Catch e As Global.System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX818IRAP.X818_CodFisColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX818IRAP.X818_CodFisColumn) = Left(value, 11)
                End If
            End Set
        End Property
        
        Public Property X818_SubIns() As String
            Get
                Try 
                    Return CType(Me(Me.dtX818IRAP.X818_SubInsColumn),String)
                Catch e As Global.System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX818IRAP.X818_SubInsColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX818IRAP.X818_SubInsColumn) = Left(value, 1)
                End If
            End Set
        End Property
        
        Public Property X818_IniPer() As Date
            Get
                Try 
                    Return CType(Me(Me.dtX818IRAP.X818_IniPerColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Return New Date(0)
                End Try
            End Get
            Set
                If (value = New Date(0)) Then
                    Me(Me.dtX818IRAP.X818_IniPerColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX818IRAP.X818_IniPerColumn) = value
                End If
            End Set
        End Property
        
        Public Property X818_FinPer() As Date
            Get
                Try 
                    Return CType(Me(Me.dtX818IRAP.X818_FinPerColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Return New Date(0)
                End Try
            End Get
            Set
                If (value = New Date(0)) Then
                    Me(Me.dtX818IRAP.X818_FinPerColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX818IRAP.X818_FinPerColumn) = value
                End If
            End Set
        End Property
        
        Public Property X818_Simulazione() As Boolean
            Get
                Try 
                    Return CType(Me(Me.dtX818IRAP.X818_SimulazioneColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Return False
                End Try
            End Get
            Set
                If (value = False) Then
                    Me(Me.dtX818IRAP.X818_SimulazioneColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX818IRAP.X818_SimulazioneColumn) = value
                End If
            End Set
        End Property
        
        Public Property X818_TipoDich() As String
            Get
                Try 
                    Return CType(Me(Me.dtX818IRAP.X818_TipoDichColumn),String)
                Catch e As Global.System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX818IRAP.X818_TipoDichColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX818IRAP.X818_TipoDichColumn) = Left(value, 1)
                End If
            End Set
        End Property
        
        Public Property X818_Filler02() As String
            Get
                Try 
                    Return CType(Me(Me.dtX818IRAP.X818_Filler02Column),String)
                Catch e As Global.System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX818IRAP.X818_Filler02Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX818IRAP.X818_Filler02Column) = Left(value, 6)
                End If
            End Set
        End Property
        
        Public Property X818_IS1c2() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX818IRAP.X818_IS1c2Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX818IRAP.X818_IS1c2Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX818IRAP.X818_IS1c2Column) = value
                End If
            End Set
        End Property
        
        Public Property X818_Filler03() As String
            Get
                Try 
                    Return CType(Me(Me.dtX818IRAP.X818_Filler03Column),String)
                Catch e As Global.System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX818IRAP.X818_Filler03Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX818IRAP.X818_Filler03Column) = Left(value, 6)
                End If
            End Set
        End Property
        
        Public Property X818_Filler01() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX818IRAP.X818_Filler01Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX818IRAP.X818_Filler01Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX818IRAP.X818_Filler01Column) = value
                End If
            End Set
        End Property
        
        Public Property X818_Filler04() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX818IRAP.X818_Filler04Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX818IRAP.X818_Filler04Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX818IRAP.X818_Filler04Column) = value
                End If
            End Set
        End Property
        
        Public Property X818_Filler05() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX818IRAP.X818_Filler05Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX818IRAP.X818_Filler05Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX818IRAP.X818_Filler05Column) = value
                End If
            End Set
        End Property
        
        Public Property X818_Filler06() As String
            Get
                Try 
                    Return CType(Me(Me.dtX818IRAP.X818_Filler06Column),String)
                Catch e As Global.System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX818IRAP.X818_Filler06Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX818IRAP.X818_Filler06Column) = Left(value, 6)
                End If
            End Set
        End Property
        
        Public Property X818_IS4DiCuiAdd() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX818IRAP.X818_IS4DiCuiAddColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX818IRAP.X818_IS4DiCuiAddColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX818IRAP.X818_IS4DiCuiAddColumn) = value
                End If
            End Set
        End Property
        
        Public Property X818_IS4c3() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX818IRAP.X818_IS4c3Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX818IRAP.X818_IS4c3Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX818IRAP.X818_IS4c3Column) = value
                End If
            End Set
        End Property
        
        Public Property X818_IS5c2() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX818IRAP.X818_IS5c2Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX818IRAP.X818_IS5c2Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX818IRAP.X818_IS5c2Column) = value
                End If
            End Set
        End Property
        
        Public Property X818_Filler07() As String
            Get
                Try 
                    Return CType(Me(Me.dtX818IRAP.X818_Filler07Column),String)
                Catch e As Global.System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX818IRAP.X818_Filler07Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX818IRAP.X818_Filler07Column) = Left(value, 6)
                End If
            End Set
        End Property
        
        Public Property X818_Filler08() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX818IRAP.X818_Filler08Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX818IRAP.X818_Filler08Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX818IRAP.X818_Filler08Column) = value
                End If
            End Set
        End Property
        
        Public Property X818_Filler09() As String
            Get
                Try 
                    Return CType(Me(Me.dtX818IRAP.X818_Filler09Column),String)
                Catch e As Global.System.InvalidCastException
                    Return ""
                End Try
            End Get
            Set
                If (value = "") Then
                    Me(Me.dtX818IRAP.X818_Filler09Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX818IRAP.X818_Filler09Column) = Left(value, 6)
                End If
            End Set
        End Property
        
        Public Property X818_LavStag() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX818IRAP.X818_LavStagColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX818IRAP.X818_LavStagColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX818IRAP.X818_LavStagColumn) = value
                End If
            End Set
        End Property
        
        Public Property X818_DedCosRes() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX818IRAP.X818_DedCosResColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX818IRAP.X818_DedCosResColumn) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX818IRAP.X818_DedCosResColumn) = value
                End If
            End Set
        End Property
        
        Public Property X818_IS9() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX818IRAP.X818_IS9Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX818IRAP.X818_IS9Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX818IRAP.X818_IS9Column) = value
                End If
            End Set
        End Property
        
        Public Property X818_IS11c2() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX818IRAP.X818_IS11c2Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Return CType(0,Decimal)
                End Try
            End Get
            Set
                If (value = CType(0,Decimal)) Then
                    Me(Me.dtX818IRAP.X818_IS11c2Column) = Global.System.Convert.DBNull
                Else
                    Me(Me.dtX818IRAP.X818_IS11c2Column) = value
                End If
            End Set
        End Property
    End Class
    
End Class

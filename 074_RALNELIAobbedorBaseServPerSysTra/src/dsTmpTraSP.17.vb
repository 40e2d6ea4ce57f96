Imports System
Imports System.Data
Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class dsTmpTraSP
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Partial Class X805IPRow
        Inherits DataRow
        
        Public Property X805_ValProdEsclDoc() As Decimal
            Get
                Try 
                    ' A DBNull cell cannot be cast to Decimal. An empty column ends up in the
                    ' catch below instead of throwing to the caller.
                    Return CType(Me(Me.dtX805IP.X805_ValProdEsclDocColumn),Decimal)
                Catch e As InvalidCastException
                    ' Nothing converts to 0D, so an empty cell reads back as zero. Setting 0 and
                    ' reading it back therefore gives 0 again. Only InvalidCastException is
                    ' caught, so any other failure still reaches the caller.
                    Return CType(Nothing,Decimal)
                End Try
            End Get
            Set
                ' Zero is written as DBNull rather than stored, so a zero amount leaves the cell
                ' empty and any null check on the column sees it as unset. Decimal equality
                ' ignores scale, so 0.00D also matches here and clears the cell.
                If (value = Decimal.Zero) Then
                    Me(Me.dtX805IP.X805_ValProdEsclDocColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX805IP.X805_ValProdEsclDocColumn) = value
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' The properties from here on repeat the same mapping: an empty cell reads as 0, and
        ''' writing 0 clears the cell.
        ''' </summary>
        Public Property X805_PlusvEsclDoc() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX805IP.X805_PlusvEsclDocColumn),Decimal)
                Catch e As InvalidCastException
                    Return CType(Nothing,Decimal)
                End Try
            End Get
            Set
                If (value = Decimal.Zero) Then
                    Me(Me.dtX805IP.X805_PlusvEsclDocColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX805IP.X805_PlusvEsclDocColumn) = value
                End If
            End Set
        End Property
        
        Public Property X805_Imp15AltVarDim() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX805IP.X805_Imp15AltVarDimColumn),Decimal)
                Catch e As InvalidCastException
                    Return CType(Nothing,Decimal)
                End Try
            End Get
            Set
                If (value = Decimal.Zero) Then
                    Me(Me.dtX805IP.X805_Imp15AltVarDimColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX805IP.X805_Imp15AltVarDimColumn) = value
                End If
            End Set
        End Property
        
        Public Property X805_Imp16AltVarDim() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX805IP.X805_Imp16AltVarDimColumn),Decimal)
                Catch e As InvalidCastException
                    Return CType(Nothing,Decimal)
                End Try
            End Get
            Set
                If (value = Decimal.Zero) Then
                    Me(Me.dtX805IP.X805_Imp16AltVarDimColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX805IP.X805_Imp16AltVarDimColumn) = value
                End If
            End Set
        End Property
        
        Public Property X805_Filler04() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX805IP.X805_Filler04Column),Decimal)
                Catch e As InvalidCastException
                    Return CType(Nothing,Decimal)
                End Try
            End Get
            Set
                If (value = Decimal.Zero) Then
                    Me(Me.dtX805IP.X805_Filler04Column) = System.Convert.DBNull
                Else
                    Me(Me.dtX805IP.X805_Filler04Column) = value
                End If
            End Set
        End Property
        
        Public Property X805_DetasCOVID() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX805IP.X805_DetasCOVIDColumn),Decimal)
                Catch e As InvalidCastException
                    Return CType(Nothing,Decimal)
                End Try
            End Get
            Set
                If (value = Decimal.Zero) Then
                    Me(Me.dtX805IP.X805_DetasCOVIDColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX805IP.X805_DetasCOVIDColumn) = value
                End If
            End Set
        End Property
        
        Public Property X805_Imp14AltVarAum() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX805IP.X805_Imp14AltVarAumColumn),Decimal)
                Catch e As InvalidCastException
                    Return CType(Nothing,Decimal)
                End Try
            End Get
            Set
                If (value = Decimal.Zero) Then
                    Me(Me.dtX805IP.X805_Imp14AltVarAumColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX805IP.X805_Imp14AltVarAumColumn) = value
                End If
            End Set
        End Property
        
        Public Property X805_Imp19AltVarDim() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX805IP.X805_Imp19AltVarDimColumn),Decimal)
                Catch e As InvalidCastException
                    Return CType(Nothing,Decimal)
                End Try
            End Get
            Set
                If (value = Decimal.Zero) Then
                    Me(Me.dtX805IP.X805_Imp19AltVarDimColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX805IP.X805_Imp19AltVarDimColumn) = value
                End If
            End Set
        End Property
        
        Public Property X805_Filler06() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX805IP.X805_Filler06Column),Decimal)
                Catch e As InvalidCastException
                    Return CType(Nothing,Decimal)
                End Try
            End Get
            Set
                If (value = Decimal.Zero) Then
                    Me(Me.dtX805IP.X805_Filler06Column) = System.Convert.DBNull
                Else
                    Me(Me.dtX805IP.X805_Filler06Column) = value
                End If
            End Set
        End Property
        
        Public Property X805_RettCompensi() As Decimal
            Get
                Try 
                    Return CType(Me(Me.dtX805IP.X805_RettCompensiColumn),Decimal)
                Catch e As InvalidCastException
                    Return CType(Nothing,Decimal)
                End Try
            End Get
            Set
                If (value = Decimal.Zero) Then
                    Me(Me.dtX805IP.X805_RettCompensiColumn) = System.Convert.DBNull
                Else
                    Me(Me.dtX805IP.X805_RettCompensiColumn) = value
                End If
            End Set
        End Property
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <System.Diagnostics.DebuggerStepThrough()>  _
    Public Partial Class X808ACDataTable
        Inherits Bridator.Framework.Base.Serv_DefBase.DataTableBase
        Implements System.Collections.IEnumerable
        
        ''' <summary>
        ''' Each field is filled by name in InitVars and is Nothing before then. The field names
        ''' mirror the column names with a "dc" prefix, so renaming a column means changing the
        ''' string in InitVars too.
        ''' </summary>
        Private dcX808_DB7502024TCO As DataColumn
        
        Private dcX808_FLAG As DataColumn
        
        Private dcX808_Chiave As DataColumn
        
        Private dcX808_CodFis As DataColumn
        
        Private dcX808_SubIns As DataColumn
        
        Private dcX808_IniPer As DataColumn
        
        Private dcX808_FinPer As DataColumn
        
        Private dcX808_Simulazione As DataColumn
        
        Private dcX808_TipoDich As DataColumn
        
        Private dcX808_CodFisC As DataColumn
        
        Private dcX808_Denominazione As DataColumn
        
        Private dcX808_AC2_CodCom As DataColumn
        
        Private dcX808_AC2_FlagLoc As DataColumn
        
        Private dcX808_AC2_Comune As DataColumn
        
        Private dcX808_AC2_TerUrb As DataColumn
        
        Private dcX808_AC2_UrbCom As DataColumn
        
        Private dcX808_AC2_Foglio As DataColumn
        
        Private dcX808_AC2_PartC1 As DataColumn
        
        Private dcX808_AC2_PartC2 As DataColumn
        
        Private dcX808_AC2_SubAlt As DataColumn
        
        Private dcX808_AC3_AccData As DataColumn
        
        Private dcX808_AC3_AccNum As DataColumn
        
        Private dcX808_AC3_AccCodPro As DataColumn
        
        Private dcX808_AC3_AccDesPro As DataColumn
        
        ''' <summary>
        ''' The schema is built through InitClass before the base-class settings are assigned.
        ''' </summary>
        Friend Sub New()
            MyBase.New("X808AC")
            Me.InitClass
            Me.NomeDatabase = ""
            Me.OrdineAggiornamento = 0
        End Sub
        
        ''' <summary>
        ''' Only the name of the given table is taken: no columns or rows are copied and InitClass
        ''' is not run. The column fields stay Nothing until InitVars runs against a table that
        ''' already holds the columns.
        ''' </summary>
        Friend Sub New(ByVal table As DataTable)
            MyBase.New(table.TableName)
            Me.NomeDatabase = ""
            Me.OrdineAggiornamento = 0
        End Sub
        
        ''' <summary>
        ''' Run this only after the columns exist. DataColumnCollection returns Nothing for an
        ''' unknown name instead of throwing, so a missing or misspelled column leaves bridator field
        ''' Nothing and only fails later, where that field is used.
        ''' </summary>
        Friend Sub InitVars()
            Me.dcX808_DB7502024TCO = MyBase.Columns("X808_DB7502024TCO")
            Me.dcX808_FLAG = MyBase.Columns("X808_FLAG")
            Me.dcX808_Chiave = MyBase.Columns("X808_Chiave")
            Me.dcX808_CodFis = MyBase.Columns("X808_CodFis")
            Me.dcX808_SubIns = MyBase.Columns("X808_SubIns")
            Me.dcX808_IniPer = MyBase.Columns("X808_IniPer")
            Me.dcX808_FinPer = MyBase.Columns("X808_FinPer")
            Me.dcX808_Simulazione = MyBase.Columns("X808_Simulazione")
            Me.dcX808_TipoDich = MyBase.Columns("X808_TipoDich")
            Me.dcX808_CodFisC = MyBase.Columns("X808_CodFisC")
            Me.dcX808_Denominazione = MyBase.Columns("X808_Denominazione")
            Me.dcX808_AC2_CodCom = MyBase.Columns("X808_AC2_CodCom")
            Me.dcX808_AC2_FlagLoc = MyBase.Columns("X808_AC2_FlagLoc")
            Me.dcX808_AC2_Comune = MyBase.Columns("X808_AC2_Comune")
            Me.dcX808_AC2_TerUrb = MyBase.Columns("X808_AC2_TerUrb")
            Me.dcX808_AC2_UrbCom = MyBase.Columns("X808_AC2_UrbCom")
            Me.dcX808_AC2_Foglio = MyBase.Columns("X808_AC2_Foglio")
            Me.dcX808_AC2_PartC1 = MyBase.Columns("X808_AC2_PartC1")
            Me.dcX808_AC2_PartC2 = MyBase.Columns("X808_AC2_PartC2")
            Me.dcX808_AC2_SubAlt = MyBase.Columns("X808_AC2_SubAlt")
            Me.dcX808_AC3_AccData = MyBase.Columns("X808_AC3_AccData")
            Me.dcX808_AC3_AccNum = MyBase.Columns("X808_AC3_AccNum")
            Me.dcX808_AC3_AccCodPro = MyBase.Columns("X808_AC3_AccCodPro")
            Me.dcX808_AC3_AccDesPro = MyBase.Columns("X808_AC3_AccDesPro")
        End Sub
        
    End Class
    
End Class

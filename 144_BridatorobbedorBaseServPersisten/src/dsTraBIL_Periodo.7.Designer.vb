Partial Public Class dsTraBIL_Periodo
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _BIL_001Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Public Property NomeColleLiqui5() As String
            Get
                Dim columnIndex As Global.System.Data.DataColumn = Me.dtBIL_001.NomeColleLiqui5Column
                Dim value As Object = MyBase.Item(columnIndex)
                Dim result As String = MyBase.GetFieldString(value, Me.dtBIL_001.NomeColleLiqui5Column.ColumnName)
                MyBase.Item(columnIndex) = value
                Return result
            End Get
            Set
                Dim columnIndex As Global.System.Data.DataColumn = Me.dtBIL_001.NomeColleLiqui5Column
                Dim currentValue As Object = MyBase.Item(columnIndex)
                MyBase.SetField(Of String)(currentValue, value, Me.dtBIL_001.NomeColleLiqui5Column.ColumnName)
                MyBase.Item(columnIndex) = currentValue
            End Set
        End Property
        
        Public Property CodAnaColleLiqui5() As String
            Get
                Dim columnIndex As Global.System.Data.DataColumn = Me.dtBIL_001.CodAnaColleLiqui5Column
                Dim value As Object = MyBase.Item(columnIndex)
                Dim result As String = MyBase.GetFieldString(value, Me.dtBIL_001.CodAnaColleLiqui5Column.ColumnName)
                MyBase.Item(columnIndex) = value
                Return result
            End Get
            Set
                Dim columnIndex As Global.System.Data.DataColumn = Me.dtBIL_001.CodAnaColleLiqui5Column
                Dim currentValue As Object = MyBase.Item(columnIndex)
                MyBase.SetField(Of String)(currentValue, value, Me.dtBIL_001.CodAnaColleLiqui5Column.ColumnName)
                MyBase.Item(columnIndex) = currentValue
            End Set
        End Property
        
        Public Property AziendaDiProva() As String
            Get
                Dim columnIndex As Global.System.Data.DataColumn = Me.dtBIL_001.AziendaDiProvaColumn
                Dim value As Object = MyBase.Item(columnIndex)
                Dim result As String = MyBase.GetFieldString(value, Me.dtBIL_001.AziendaDiProvaColumn.ColumnName)
                MyBase.Item(columnIndex) = value
                Return result
            End Get
            Set
                Dim columnIndex As Global.System.Data.DataColumn = Me.dtBIL_001.AziendaDiProvaColumn
                Dim currentValue As Object = MyBase.Item(columnIndex)
                MyBase.SetField(Of String)(currentValue, value, Me.dtBIL_001.AziendaDiProvaColumn.ColumnName)
                MyBase.Item(columnIndex) = currentValue
            End Set
        End Property
        
        Public Property FirmaPDFLiqui01() As String
            Get
                Dim columnIndex As Global.System.Data.DataColumn = Me.dtBIL_001.FirmaPDFLiqui01Column
                Dim value As Object = MyBase.Item(columnIndex)
                Dim result As String = MyBase.GetFieldString(value, Me.dtBIL_001.FirmaPDFLiqui01Column.ColumnName)
                MyBase.Item(columnIndex) = value
                Return result
            End Get
            Set
                Dim columnIndex As Global.System.Data.DataColumn = Me.dtBIL_001.FirmaPDFLiqui01Column
                Dim currentValue As Object = MyBase.Item(columnIndex)
                MyBase.SetField(Of String)(currentValue, value, Me.dtBIL_001.FirmaPDFLiqui01Column.ColumnName)
                MyBase.Item(columnIndex) = currentValue
            End Set
        End Property
        
        Public Property FirmaPDFLiqui02() As String
            Get
                Dim columnIndex As Global.System.Data.DataColumn = Me.dtBIL_001.FirmaPDFLiqui02Column
                Dim value As Object = MyBase.Item(columnIndex)
                Dim result As String = MyBase.GetFieldString(value, Me.dtBIL_001.FirmaPDFLiqui02Column.ColumnName)
                MyBase.Item(columnIndex) = value
                Return result
            End Get
            Set
                Dim columnIndex As Global.System.Data.DataColumn = Me.dtBIL_001.FirmaPDFLiqui02Column
                Dim currentValue As Object = MyBase.Item(columnIndex)
                MyBase.SetField(Of String)(currentValue, value, Me.dtBIL_001.FirmaPDFLiqui02Column.ColumnName)
                MyBase.Item(columnIndex) = currentValue
            End Set
        End Property
        
        Public Property FirmaPDFLiqui03() As String
            Get
                Dim columnIndex As Global.System.Data.DataColumn = Me.dtBIL_001.FirmaPDFLiqui03Column
                Dim value As Object = MyBase.Item(columnIndex)
                Dim result As String = MyBase.GetFieldString(value, Me.dtBIL_001.FirmaPDFLiqui03Column.ColumnName)
                MyBase.Item(columnIndex) = value
                Return result
            End Get
            Set
                Dim columnIndex As Global.System.Data.DataColumn = Me.dtBIL_001.FirmaPDFLiqui03Column
                Dim currentValue As Object = MyBase.Item(columnIndex)
                MyBase.SetField(Of String)(currentValue, value, Me.dtBIL_001.FirmaPDFLiqui03Column.ColumnName)
                MyBase.Item(columnIndex) = currentValue
            End Set
        End Property
        
        Public Property FirmaPDFLiqui04() As String
            Get
                Dim columnIndex As Global.System.Data.DataColumn = Me.dtBIL_001.FirmaPDFLiqui04Column
                Dim value As Object = MyBase.Item(columnIndex)
                Dim result As String = MyBase.GetFieldString(value, Me.dtBIL_001.FirmaPDFLiqui04Column.ColumnName)
                MyBase.Item(columnIndex) = value
                Return result
            End Get
            Set
                Dim columnIndex As Global.System.Data.DataColumn = Me.dtBIL_001.FirmaPDFLiqui04Column
                Dim currentValue As Object = MyBase.Item(columnIndex)
                MyBase.SetField(Of String)(currentValue, value, Me.dtBIL_001.FirmaPDFLiqui04Column.ColumnName)
                MyBase.Item(columnIndex) = currentValue
            End Set
        End Property
        
        Public Property FirmaPDFLiqui05() As String
            Get
                Dim columnIndex As Global.System.Data.DataColumn = Me.dtBIL_001.FirmaPDFLiqui05Column
                Dim value As Object = MyBase.Item(columnIndex)
                Dim result As String = MyBase.GetFieldString(value, Me.dtBIL_001.FirmaPDFLiqui05Column.ColumnName)
                MyBase.Item(columnIndex) = value
                Return result
            End Get
            Set
                Dim columnIndex As Global.System.Data.DataColumn = Me.dtBIL_001.FirmaPDFLiqui05Column
                Dim currentValue As Object = MyBase.Item(columnIndex)
                MyBase.SetField(Of String)(currentValue, value, Me.dtBIL_001.FirmaPDFLiqui05Column.ColumnName)
                MyBase.Item(columnIndex) = currentValue
            End Set
        End Property
        
        Public Property DichConfVANPag() As String
            Get
                Dim columnIndex As Global.System.Data.DataColumn = Me.dtBIL_001.DichConfVANPagColumn
                Dim value As Object = MyBase.Item(columnIndex)
                Dim result As String = MyBase.GetFieldString(value, Me.dtBIL_001.DichConfVANPagColumn.ColumnName)
                MyBase.Item(columnIndex) = value
                Return result
            End Get
            Set
                Dim columnIndex As Global.System.Data.DataColumn = Me.dtBIL_001.DichConfVANPagColumn
                Dim currentValue As Object = MyBase.Item(columnIndex)
                MyBase.SetField(Of String)(currentValue, value, Me.dtBIL_001.DichConfVANPagColumn.ColumnName)
                MyBase.Item(columnIndex) = currentValue
            End Set
        End Property
        
        Public Property DichConfXXNPag() As String
            Get
                Dim columnIndex As Global.System.Data.DataColumn = Me.dtBIL_001.DichConfXXNPagColumn
                Dim value As Object = MyBase.Item(columnIndex)
                Dim result As String = MyBase.GetFieldString(value, Me.dtBIL_001.DichConfXXNPagColumn.ColumnName)
                MyBase.Item(columnIndex) = value
                Return result
            End Get
            Set
                Dim columnIndex As Global.System.Data.DataColumn = Me.dtBIL_001.DichConfXXNPagColumn
                Dim currentValue As Object = MyBase.Item(columnIndex)
                MyBase.SetField(Of String)(currentValue, value, Me.dtBIL_001.DichConfXXNPagColumn.ColumnName)
                MyBase.Item(columnIndex) = currentValue
            End Set
        End Property
        
        Public Property DichConfAANPag() As String
            Get
                Dim columnIndex As Global.System.Data.DataColumn = Me.dtBIL_001.DichConfAANPagColumn
                Dim value As Object = MyBase.Item(columnIndex)
                Dim result As String = MyBase.GetFieldString(value, Me.dtBIL_001.DichConfAANPagColumn.ColumnName)
                MyBase.Item(columnIndex) = value
                Return result
            End Get
            Set
                Dim columnIndex As Global.System.Data.DataColumn = Me.dtBIL_001.DichConfAANPagColumn
                Dim currentValue As Object = MyBase.Item(columnIndex)
                MyBase.SetField(Of String)(currentValue, value, Me.dtBIL_001.DichConfAANPagColumn.ColumnName)
                MyBase.Item(columnIndex) = currentValue
            End Set
        End Property
        
        Public Property Var_Data() As String
            Get
                Dim columnIndex As Global.System.Data.DataColumn = Me.dtBIL_001.Var_DataColumn
                Dim value As Object = MyBase.Item(columnIndex)
                Dim result As String = MyBase.GetFieldString(value, Me.dtBIL_001.Var_DataColumn.ColumnName)
                MyBase.Item(columnIndex) = value
                Return result
            End Get
            Set
                Dim columnIndex As Global.System.Data.DataColumn = Me.dtBIL_001.Var_DataColumn
                Dim currentValue As Object = MyBase.Item(columnIndex)
                MyBase.SetField(Of String)(currentValue, value, Me.dtBIL_001.Var_DataColumn.ColumnName)
                MyBase.Item(columnIndex) = currentValue
            End Set
        End Property
        
        Public Property Var_Ora() As String
            Get
                Dim columnIndex As Global.System.Data.DataColumn = Me.dtBIL_001.Var_OraColumn
                Dim value As Object = MyBase.Item(columnIndex)
                Dim result As String = MyBase.GetFieldString(value, Me.dtBIL_001.Var_OraColumn.ColumnName)
                MyBase.Item(columnIndex) = value
                Return result
            End Get
            Set
                Dim columnIndex As Global.System.Data.DataColumn = Me.dtBIL_001.Var_OraColumn
                Dim currentValue As Object = MyBase.Item(columnIndex)
                MyBase.SetField(Of String)(currentValue, value, Me.dtBIL_001.Var_OraColumn.ColumnName)
                MyBase.Item(columnIndex) = currentValue
            End Set
        End Property
        
        Public Property Var_SiglaOp() As String
            Get
                Dim columnIndex As Global.System.Data.DataColumn = Me.dtBIL_001.Var_SiglaOpColumn
                Dim value As Object = MyBase.Item(columnIndex)
                Dim result As String = MyBase.GetFieldString(value, Me.dtBIL_001.Var_SiglaOpColumn.ColumnName)
                MyBase.Item(columnIndex) = value
                Return result
            End Get
            Set
                Dim columnIndex As Global.System.Data.DataColumn = Me.dtBIL_001.Var_SiglaOpColumn
                Dim currentValue As Object = MyBase.Item(columnIndex)
                MyBase.SetField(Of String)(currentValue, value, Me.dtBIL_001.Var_SiglaOpColumn.ColumnName)
                MyBase.Item(columnIndex) = currentValue
            End Set
        End Property
        
        Public Overloads Property ID_Posizione() As Long
            Get
                Dim columnIndex As Global.System.Data.DataColumn = Me.dtBIL_001.ID_PosizioneColumn
                Dim value As Object = MyBase.Item(columnIndex)
                Dim result As Long = MyBase.GetFieldlong(value, Me.dtBIL_001.ID_PosizioneColumn.ColumnName, False)
                MyBase.Item(columnIndex) = value
                Return result
            End Get
            Set
                Dim columnIndex As Global.System.Data.DataColumn = Me.dtBIL_001.ID_PosizioneColumn
                Dim currentValue As Object = MyBase.Item(columnIndex)
                MyBase.SetField(Of Long)(currentValue, value, Me.dtBIL_001.ID_PosizioneColumn.ColumnName)
                MyBase.Item(columnIndex) = currentValue
            End Set
        End Property
        
        Public Overloads ReadOnly Property ID_Posizione(ByVal bolNegative As Boolean) As Long
            Get
                Dim columnIndex As Global.System.Data.DataColumn = Me.dtBIL_001.ID_PosizioneColumn
                Dim value As Object = MyBase.Item(columnIndex)
                Dim result As Long = MyBase.GetFieldlong(value, Me.dtBIL_001.ID_PosizioneColumn.ColumnName, bolNegative)
                MyBase.Item(columnIndex) = value
                Return result
            End Get
        End Property
        
        Public Property ProfCodAnaInt() As String
            Get
                Dim columnIndex As Global.System.Data.DataColumn = Me.dtBIL_001.ProfCodAnaIntColumn
                Dim value As Object = MyBase.Item(columnIndex)
                Dim result As String = MyBase.GetFieldString(value, Me.dtBIL_001.ProfCodAnaIntColumn.ColumnName)
                MyBase.Item(columnIndex) = value
                Return result
            End Get
            Set
                Dim columnIndex As Global.System.Data.DataColumn = Me.dtBIL_001.ProfCodAnaIntColumn
                Dim currentValue As Object = MyBase.Item(columnIndex)
                MyBase.SetField(Of String)(currentValue, value, Me.dtBIL_001.ProfCodAnaIntColumn.ColumnName)
                MyBase.Item(columnIndex) = currentValue
            End Set
        End Property
        
        Public Property DatNasAmm() As String
            Get
                Dim columnIndex As Global.System.Data.DataColumn = Me.dtBIL_001.DatNasAmmColumn
                Dim value As Object = MyBase.Item(columnIndex)
                Dim result As String = MyBase.GetFieldString(value, Me.dtBIL_001.DatNasAmmColumn.ColumnName)
                MyBase.Item(columnIndex) = value
                Return result
            End Get
            Set
                Dim columnIndex As Global.System.Data.DataColumn = Me.dtBIL_001.DatNasAmmColumn
                Dim currentValue As Object = MyBase.Item(columnIndex)
                MyBase.SetField(Of String)(currentValue, value, Me.dtBIL_001.DatNasAmmColumn.ColumnName)
                MyBase.Item(columnIndex) = currentValue
            End Set
        End Property
        
        Public Property CodComAmm() As String
            Get
                Dim columnIndex As Global.System.Data.DataColumn = Me.dtBIL_001.CodComAmmColumn
                Dim value As Object = MyBase.Item(columnIndex)
                Dim result As String = MyBase.GetFieldString(value, Me.dtBIL_001.CodComAmmColumn.ColumnName)
                MyBase.Item(columnIndex) = value
                Return result
            End Get
            Set
                Dim columnIndex As Global.System.Data.DataColumn = Me.dtBIL_001.CodComAmmColumn
                Dim currentValue As Object = MyBase.Item(columnIndex)
                MyBase.SetField(Of String)(currentValue, value, Me.dtBIL_001.CodComAmmColumn.ColumnName)
                MyBase.Item(columnIndex) = currentValue
            End Set
        End Property
        
        Public Property ComAmm() As String
            Get
                Dim columnIndex As Global.System.Data.DataColumn = Me.dtBIL_001.ComAmmColumn
                Dim value As Object = MyBase.Item(columnIndex)
                Dim result As String = MyBase.GetFieldString(value, Me.dtBIL_001.ComAmmColumn.ColumnName)
                MyBase.Item(columnIndex) = value
                Return result
            End Get
            Set
                Dim columnIndex As Global.System.Data.DataColumn = Me.dtBIL_001.ComAmmColumn
                Dim currentValue As Object = MyBase.Item(columnIndex)
                MyBase.SetField(Of String)(currentValue, value, Me.dtBIL_001.ComAmmColumn.ColumnName)
                MyBase.Item(columnIndex) = currentValue
            End Set
        End Property
        
        Public Property DatNasLiq() As String
            Get
                Dim columnIndex As Global.System.Data.DataColumn = Me.dtBIL_001.DatNasLiqColumn
                Dim value As Object = MyBase.Item(columnIndex)
                Dim result As String = MyBase.GetFieldString(value, Me.dtBIL_001.DatNasLiqColumn.ColumnName)
                MyBase.Item(columnIndex) = value
                Return result
            End Get
            Set
                Dim columnIndex As Global.System.Data.DataColumn = Me.dtBIL_001.DatNasLiqColumn
                Dim currentValue As Object = MyBase.Item(columnIndex)
                MyBase.SetField(Of String)(currentValue, value, Me.dtBIL_001.DatNasLiqColumn.ColumnName)
                MyBase.Item(columnIndex) = currentValue
            End Set
        End Property
        
        Public Property CodComLiq() As String
            Get
                Dim columnIndex As Global.System.Data.DataColumn = Me.dtBIL_001.CodComLiqColumn
                Dim value As Object = MyBase.Item(columnIndex)
                Dim result As String = MyBase.GetFieldString(value, Me.dtBIL_001.CodComLiqColumn.ColumnName)
                MyBase.Item(columnIndex) = value
                Return result
            End Get
            Set
                Dim columnIndex As Global.System.Data.DataColumn = Me.dtBIL_001.CodComLiqColumn
                Dim currentValue As Object = MyBase.Item(columnIndex)
                MyBase.SetField(Of String)(currentValue, value, Me.dtBIL_001.CodComLiqColumn.ColumnName)
                MyBase.Item(columnIndex) = currentValue
            End Set
        End Property
        
        Public Property ComLiq() As String
            Get
                Dim columnIndex As Global.System.Data.DataColumn = Me.dtBIL_001.ComLiqColumn
                Dim value As Object = MyBase.Item(columnIndex)
                Dim result As String = MyBase.GetFieldString(value, Me.dtBIL_001.ComLiqColumn.ColumnName)
                MyBase.Item(columnIndex) = value
                Return result
            End Get
            Set
                Dim columnIndex As Global.System.Data.DataColumn = Me.dtBIL_001.ComLiqColumn
                Dim currentValue As Object = MyBase.Item(columnIndex)
                MyBase.SetField(Of String)(currentValue, value, Me.dtBIL_001.ComLiqColumn.ColumnName)
                MyBase.Item(columnIndex) = currentValue
            End Set
        End Property
        
        Public Property DatNasColleLiqui1() As String
            Get
                Dim columnIndex As Global.System.Data.DataColumn = Me.dtBIL_001.DatNasColleLiqui1Column
                Dim value As Object = MyBase.Item(columnIndex)
                Dim result As String = MyBase.GetFieldString(value, Me.dtBIL_001.DatNasColleLiqui1Column.ColumnName)
                MyBase.Item(columnIndex) = value
                Return result
            End Get
            Set
                Dim columnIndex As Global.System.Data.DataColumn = Me.dtBIL_001.DatNasColleLiqui1Column
                Dim currentValue As Object = MyBase.Item(columnIndex)
                MyBase.SetField(Of String)(currentValue, value, Me.dtBIL_001.DatNasColleLiqui1Column.ColumnName)
                MyBase.Item(columnIndex) = currentValue
            End Set
        End Property
        
        Public Property CodComColleLiqui1() As String
            Get
                Dim columnIndex As Global.System.Data.DataColumn = Me.dtBIL_001.CodComColleLiqui1Column
                Dim value As Object = MyBase.Item(columnIndex)
                Dim result As String = MyBase.GetFieldString(value, Me.dtBIL_001.CodComColleLiqui1Column.ColumnName)
                MyBase.Item(columnIndex) = value
                Return result
            End Get
            Set
                Dim columnIndex As Global.System.Data.DataColumn = Me.dtBIL_001.CodComColleLiqui1Column
                Dim currentValue As Object = MyBase.Item(columnIndex)
                MyBase.SetField(Of String)(currentValue, value, Me.dtBIL_001.CodComColleLiqui1Column.ColumnName)
                MyBase.Item(columnIndex) = currentValue
            End Set
        End Property
        
        Public Property ComColleLiqui1() As String
            Get
                Dim columnIndex As Global.System.Data.DataColumn = Me.dtBIL_001.ComColleLiqui1Column
                Dim value As Object = MyBase.Item(columnIndex)
                Dim result As String = MyBase.GetFieldString(value, Me.dtBIL_001.ComColleLiqui1Column.ColumnName)
                MyBase.Item(columnIndex) = value
                Return result
            End Get
            Set
                Dim columnIndex As Global.System.Data.DataColumn = Me.dtBIL_001.ComColleLiqui1Column
                Dim currentValue As Object = MyBase.Item(columnIndex)
                MyBase.SetField(Of String)(currentValue, value, Me.dtBIL_001.ComColleLiqui1Column.ColumnName)
                MyBase.Item(columnIndex) = currentValue
            End Set
        End Property
        
        Public Property DatNasColleLiqui2() As String
            Get
                Dim columnIndex As Global.System.Data.DataColumn = Me.dtBIL_001.DatNasColleLiqui2Column
                Dim value As Object = MyBase.Item(columnIndex)
                Dim result As String = MyBase.GetFieldString(value, Me.dtBIL_001.DatNasColleLiqui2Column.ColumnName)
                MyBase.Item(columnIndex) = value
                Return result
            End Get
            Set
                Dim columnIndex As Global.System.Data.DataColumn = Me.dtBIL_001.DatNasColleLiqui2Column
                Dim currentValue As Object = MyBase.Item(columnIndex)
                MyBase.SetField(Of String)(currentValue, value, Me.dtBIL_001.DatNasColleLiqui2Column.ColumnName)
                MyBase.Item(columnIndex) = currentValue
            End Set
        End Property
        
        Public Property CodComColleLiqui2() As String
            Get
                Dim columnIndex As Global.System.Data.DataColumn = Me.dtBIL_001.CodComColleLiqui2Column
                Dim value As Object = MyBase.Item(columnIndex)
                Dim result As String = MyBase.GetFieldString(value, Me.dtBIL_001.CodComColleLiqui2Column.ColumnName)
                MyBase.Item(columnIndex) = value
                Return result
            End Get
            Set
                Dim columnIndex As Global.System.Data.DataColumn = Me.dtBIL_001.CodComColleLiqui2Column
                Dim currentValue As Object = MyBase.Item(columnIndex)
                MyBase.SetField(Of String)(currentValue, value, Me.dtBIL_001.CodComColleLiqui2Column.ColumnName)
                MyBase.Item(columnIndex) = currentValue
            End Set
        End Property
        
        Public Property ComColleLiqui2() As String
            Get
                Dim columnIndex As Global.System.Data.DataColumn = Me.dtBIL_001.ComColleLiqui2Column
                Dim value As Object = MyBase.Item(columnIndex)
                Dim result As String = MyBase.GetFieldString(value, Me.dtBIL_001.ComColleLiqui2Column.ColumnName)
                MyBase.Item(columnIndex) = value
                Return result
            End Get
            Set
                Dim columnIndex As Global.System.Data.DataColumn = Me.dtBIL_001.ComColleLiqui2Column
                Dim currentValue As Object = MyBase.Item(columnIndex)
                MyBase.SetField(Of String)(currentValue, value, Me.dtBIL_001.ComColleLiqui2Column.ColumnName)
                MyBase.Item(columnIndex) = currentValue
            End Set
        End Property
        
        Public Property DatNasColleLiqui3() As String
            Get
                Dim columnIndex As Global.System.Data.DataColumn = Me.dtBIL_001.DatNasColleLiqui3Column
                Dim value As Object = MyBase.Item(columnIndex)
                Dim result As String = MyBase.GetFieldString(value, Me.dtBIL_001.DatNasColleLiqui3Column.ColumnName)
                MyBase.Item(columnIndex) = value
                Return result
            End Get
            Set
                Dim columnIndex As Global.System.Data.DataColumn = Me.dtBIL_001.DatNasColleLiqui3Column
                Dim currentValue As Object = MyBase.Item(columnIndex)
                MyBase.SetField(Of String)(currentValue, value, Me.dtBIL_001.DatNasColleLiqui3Column.ColumnName)
                MyBase.Item(columnIndex) = currentValue
            End Set
        End Property
        
        Public Property CodComColleLiqui3() As String
            Get
                Dim columnIndex As Global.System.Data.DataColumn = Me.dtBIL_001.CodComColleLiqui3Column
                Dim value As Object = MyBase.Item(columnIndex)
                Dim result As String = MyBase.GetFieldString(value, Me.dtBIL_001.CodComColleLiqui3Column.ColumnName)
                MyBase.Item(columnIndex) = value
                Return result
            End Get
            Set
                Dim columnIndex As Global.System.Data.DataColumn = Me.dtBIL_001.CodComColleLiqui3Column
                Dim currentValue As Object = MyBase.Item(columnIndex)
                MyBase.SetField(Of String)(currentValue, value, Me.dtBIL_001.CodComColleLiqui3Column.ColumnName)
                MyBase.Item(columnIndex) = currentValue
            End Set
        End Property
        
        Public Property ComColleLiqui3() As String
            Get
                Dim columnIndex As Global.System.Data.DataColumn = Me.dtBIL_001.ComColleLiqui3Column
                Dim value As Object = MyBase.Item(columnIndex)
                Dim result As String = MyBase.GetFieldString(value, Me.dtBIL_001.ComColleLiqui3Column.ColumnName)
                MyBase.Item(columnIndex) = value
                Return result
            End Get
            Set
                Dim columnIndex As Global.System.Data.DataColumn = Me.dtBIL_001.ComColleLiqui3Column
                Dim currentValue As Object = MyBase.Item(columnIndex)
                MyBase.SetField(Of String)(currentValue, value, Me.dtBIL_001.ComColleLiqui3Column.ColumnName)
                MyBase.Item(columnIndex) = currentValue
            End Set
        End Property
        
        Public Property DatNasColleLiqui4() As String
            Get
                Dim columnIndex As Global.System.Data.DataColumn = Me.dtBIL_001.DatNasColleLiqui4Column
                Dim value As Object = MyBase.Item(columnIndex)
                Dim result As String = MyBase.GetFieldString(value, Me.dtBIL_001.DatNasColleLiqui4Column.ColumnName)
                MyBase.Item(columnIndex) = value
                Return result
            End Get
            Set
                Dim columnIndex As Global.System.Data.DataColumn = Me.dtBIL_001.DatNasColleLiqui4Column
                Dim currentValue As Object = MyBase.Item(columnIndex)
                MyBase.SetField(Of String)(currentValue, value, Me.dtBIL_001.DatNasColleLiqui4Column.ColumnName)
                MyBase.Item(columnIndex) = currentValue
            End Set
        End Property
        
        Public Property CodComColleLiqui4() As String
            Get
                Dim columnIndex As Global.System.Data.DataColumn = Me.dtBIL_001.CodComColleLiqui4Column
                Dim value As Object = MyBase.Item(columnIndex)
                Dim result As String = MyBase.GetFieldString(value, Me.dtBIL_001.CodComColleLiqui4Column.ColumnName)
                MyBase.Item(columnIndex) = value
                Return result
            End Get
            Set
                Dim columnIndex As Global.System.Data.DataColumn = Me.dtBIL_001.CodComColleLiqui4Column
                Dim currentValue As Object = MyBase.Item(columnIndex)
                MyBase.SetField(Of String)(currentValue, value, Me.dtBIL_001.CodComColleLiqui4Column.ColumnName)
                MyBase.Item(columnIndex) = currentValue
            End Set
        End Property
        
        Public Property ComColleLiqui4() As String
            Get
                Dim columnIndex As Global.System.Data.DataColumn = Me.dtBIL_001.ComColleLiqui4Column
                Dim value As Object = MyBase.Item(columnIndex)
                Dim result As String = MyBase.GetFieldString(value, Me.dtBIL_001.ComColleLiqui4Column.ColumnName)
                MyBase.Item(columnIndex) = value
                Return result
            End Get
            Set
                Dim columnIndex As Global.System.Data.DataColumn = Me.dtBIL_001.ComColleLiqui4Column
                Dim currentValue As Object = MyBase.Item(columnIndex)
                MyBase.SetField(Of String)(currentValue, value, Me.dtBIL_001.ComColleLiqui4Column.ColumnName)
                MyBase.Item(columnIndex) = currentValue
            End Set
        End Property
        
    End Class
    
End Class

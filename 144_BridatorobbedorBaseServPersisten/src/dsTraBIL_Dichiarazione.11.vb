Partial Public Class dsTraBIL_Dichiarazione
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Partial Public Class _BIL_001Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase

        ''' <summary>
        ''' Each getter passes two things to the base class: the row's current value for the column
        ''' and the column's name. What the getter returns for a null or DBNull value is decided by
        ''' GetFieldString, not here.
        ''' </summary>
        Public Property NomeColleLiqui5() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.NomeColleLiqui5Column), Me.dtBIL_001.NomeColleLiqui5Column.ColumnName)
            End Get
            Set(ByVal value As String)
                ' The indexer Me(column) is read before SetField runs, so the setter also reads
                ' the current value. On a deleted row, ADO.NET rejects that read, and the setter
                ' throws before anything is written.
                MyBase.SetField(Me(Me.dtBIL_001.NomeColleLiqui5Column), value, Me.dtBIL_001.NomeColleLiqui5Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' NomeColleLiqui5 and CodAnaColleLiqui5 are independent fields. Writing one leaves the
        ''' other as it was.
        ''' </summary>
        Public Property CodAnaColleLiqui5() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.CodAnaColleLiqui5Column), Me.dtBIL_001.CodAnaColleLiqui5Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtBIL_001.CodAnaColleLiqui5Column), value, Me.dtBIL_001.CodAnaColleLiqui5Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' This flag is a String rather than a Boolean. Callers compare text, and the accessor does
        ''' not restrict which values can be stored.
        ''' </summary>
        Public Property AziendaDiProva() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.AziendaDiProvaColumn), Me.dtBIL_001.AziendaDiProvaColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtBIL_001.AziendaDiProvaColumn), value, Me.dtBIL_001.AziendaDiProvaColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' The five FirmaPDFLiqui properties differ only in their column. Each one reads and writes
        ''' bridator own field, and setting one never touches the others.
        ''' </summary>
        Public Property FirmaPDFLiqui01() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.FirmaPDFLiqui01Column), Me.dtBIL_001.FirmaPDFLiqui01Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtBIL_001.FirmaPDFLiqui01Column), value, Me.dtBIL_001.FirmaPDFLiqui01Column.ColumnName)
            End Set
        End Property

        Public Property FirmaPDFLiqui02() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.FirmaPDFLiqui02Column), Me.dtBIL_001.FirmaPDFLiqui02Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtBIL_001.FirmaPDFLiqui02Column), value, Me.dtBIL_001.FirmaPDFLiqui02Column.ColumnName)
            End Set
        End Property

        Public Property FirmaPDFLiqui03() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.FirmaPDFLiqui03Column), Me.dtBIL_001.FirmaPDFLiqui03Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtBIL_001.FirmaPDFLiqui03Column), value, Me.dtBIL_001.FirmaPDFLiqui03Column.ColumnName)
            End Set
        End Property

        Public Property FirmaPDFLiqui04() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.FirmaPDFLiqui04Column), Me.dtBIL_001.FirmaPDFLiqui04Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtBIL_001.FirmaPDFLiqui04Column), value, Me.dtBIL_001.FirmaPDFLiqui04Column.ColumnName)
            End Set
        End Property

        Public Property FirmaPDFLiqui05() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.FirmaPDFLiqui05Column), Me.dtBIL_001.FirmaPDFLiqui05Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtBIL_001.FirmaPDFLiqui05Column), value, Me.dtBIL_001.FirmaPDFLiqui05Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' These three properties share a shape but map to separate columns. A value written
        ''' through one is not mirrored to the others.
        ''' </summary>
        Public Property DichConfVANPag() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.DichConfVANPagColumn), Me.dtBIL_001.DichConfVANPagColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtBIL_001.DichConfVANPagColumn), value, Me.dtBIL_001.DichConfVANPagColumn.ColumnName)
            End Set
        End Property

        Public Property DichConfXXNPag() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.DichConfXXNPagColumn), Me.dtBIL_001.DichConfXXNPagColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtBIL_001.DichConfXXNPagColumn), value, Me.dtBIL_001.DichConfXXNPagColumn.ColumnName)
            End Set
        End Property

        Public Property DichConfAANPag() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.DichConfAANPagColumn), Me.dtBIL_001.DichConfAANPagColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtBIL_001.DichConfAANPagColumn), value, Me.dtBIL_001.DichConfAANPagColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Var_Data and Var_Ora are plain strings. No date or time parsing happens here, so the
        ''' stored format is whatever the caller writes.
        ''' </summary>
        Public Property Var_Data() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.Var_DataColumn), Me.dtBIL_001.Var_DataColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtBIL_001.Var_DataColumn), value, Me.dtBIL_001.Var_DataColumn.ColumnName)
            End Set
        End Property

        Public Property Var_Ora() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.Var_OraColumn), Me.dtBIL_001.Var_OraColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtBIL_001.Var_OraColumn), value, Me.dtBIL_001.Var_OraColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Var_SiglaOp is stored alongside Var_Data and Var_Ora. Setting it does not update those
        ''' two fields, so callers that record a change must set all three themselves.
        ''' </summary>
        Public Property Var_SiglaOp() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.Var_SiglaOpColumn), Me.dtBIL_001.Var_SiglaOpColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtBIL_001.Var_SiglaOpColumn), value, Me.dtBIL_001.Var_SiglaOpColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' This is the only numeric accessor in the class. The getter goes through GetFieldlong
        ''' instead of GetFieldString.
        ''' </summary>
        Public Property ID_Posizione() As Long
            Get
                ' The parameterless getter always passes False. Reading ID_Posizione therefore
                ' gives the same result as ID_Posizione(False).
                Return MyBase.GetFieldlong(Me(Me.dtBIL_001.ID_PosizioneColumn), Me.dtBIL_001.ID_PosizioneColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                ' A Long passed here reaches SetField unchanged. Any conversion to the column's
                ' storage type happens in the base class.
                MyBase.SetField(Me(Me.dtBIL_001.ID_PosizioneColumn), value, Me.dtBIL_001.ID_PosizioneColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' This overload reads the same column as the property above but is read-only. It exists
        ''' only to pass bolNegative through, so writes still go through the parameterless property.
        ''' </summary>
        Public ReadOnly Property ID_Posizione(ByVal bolNegative As Boolean) As Long
            Get
                ' The only difference from the default getter is that bolNegative is forwarded
                ' instead of the fixed False.
                Return MyBase.GetFieldlong(Me(Me.dtBIL_001.ID_PosizioneColumn), Me.dtBIL_001.ID_PosizioneColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' ProfCodAnaInt is stored as free text. The accessor applies no length or format check.
        ''' </summary>
        Public Property ProfCodAnaInt() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.ProfCodAnaIntColumn), Me.dtBIL_001.ProfCodAnaIntColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtBIL_001.ProfCodAnaIntColumn), value, Me.dtBIL_001.ProfCodAnaIntColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' DatNasAmm, CodComAmm and ComAmm are independent columns. Changing CodComAmm does not
        ''' update ComAmm, or the reverse, so callers must keep them consistent.
        ''' </summary>
        Public Property DatNasAmm() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.DatNasAmmColumn), Me.dtBIL_001.DatNasAmmColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtBIL_001.DatNasAmmColumn), value, Me.dtBIL_001.DatNasAmmColumn.ColumnName)
            End Set
        End Property

        Public Property CodComAmm() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.CodComAmmColumn), Me.dtBIL_001.CodComAmmColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtBIL_001.CodComAmmColumn), value, Me.dtBIL_001.CodComAmmColumn.ColumnName)
            End Set
        End Property

        Public Property ComAmm() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.ComAmmColumn), Me.dtBIL_001.ComAmmColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtBIL_001.ComAmmColumn), value, Me.dtBIL_001.ComAmmColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' The Liq group follows the same pattern as the Amm group above. Bridator three fields are read
        ''' and written separately, with no cross-checks.
        ''' </summary>
        Public Property DatNasLiq() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.DatNasLiqColumn), Me.dtBIL_001.DatNasLiqColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtBIL_001.DatNasLiqColumn), value, Me.dtBIL_001.DatNasLiqColumn.ColumnName)
            End Set
        End Property

        Public Property CodComLiq() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.CodComLiqColumn), Me.dtBIL_001.CodComLiqColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtBIL_001.CodComLiqColumn), value, Me.dtBIL_001.CodComLiqColumn.ColumnName)
            End Set
        End Property

        Public Property ComLiq() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.ComLiqColumn), Me.dtBIL_001.ComLiqColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtBIL_001.ComLiqColumn), value, Me.dtBIL_001.ComLiqColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' The ColleLiqui groups 1 to 4 each hold three separate String columns. Numbering is by
        ''' column name only, so nothing here enforces that lower-numbered groups are filled first.
        ''' </summary>
        Public Property DatNasColleLiqui1() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.DatNasColleLiqui1Column), Me.dtBIL_001.DatNasColleLiqui1Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtBIL_001.DatNasColleLiqui1Column), value, Me.dtBIL_001.DatNasColleLiqui1Column.ColumnName)
            End Set
        End Property

        Public Property CodComColleLiqui1() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.CodComColleLiqui1Column), Me.dtBIL_001.CodComColleLiqui1Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtBIL_001.CodComColleLiqui1Column), value, Me.dtBIL_001.CodComColleLiqui1Column.ColumnName)
            End Set
        End Property

        Public Property ComColleLiqui1() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.ComColleLiqui1Column), Me.dtBIL_001.ComColleLiqui1Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtBIL_001.ComColleLiqui1Column), value, Me.dtBIL_001.ComColleLiqui1Column.ColumnName)
            End Set
        End Property

        Public Property DatNasColleLiqui2() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.DatNasColleLiqui2Column), Me.dtBIL_001.DatNasColleLiqui2Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtBIL_001.DatNasColleLiqui2Column), value, Me.dtBIL_001.DatNasColleLiqui2Column.ColumnName)
            End Set
        End Property

        Public Property CodComColleLiqui2() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.CodComColleLiqui2Column), Me.dtBIL_001.CodComColleLiqui2Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtBIL_001.CodComColleLiqui2Column), value, Me.dtBIL_001.CodComColleLiqui2Column.ColumnName)
            End Set
        End Property

        Public Property ComColleLiqui2() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.ComColleLiqui2Column), Me.dtBIL_001.ComColleLiqui2Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtBIL_001.ComColleLiqui2Column), value, Me.dtBIL_001.ComColleLiqui2Column.ColumnName)
            End Set
        End Property

        Public Property DatNasColleLiqui3() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.DatNasColleLiqui3Column), Me.dtBIL_001.DatNasColleLiqui3Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtBIL_001.DatNasColleLiqui3Column), value, Me.dtBIL_001.DatNasColleLiqui3Column.ColumnName)
            End Set
        End Property

        Public Property CodComColleLiqui3() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.CodComColleLiqui3Column), Me.dtBIL_001.CodComColleLiqui3Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtBIL_001.CodComColleLiqui3Column), value, Me.dtBIL_001.CodComColleLiqui3Column.ColumnName)
            End Set
        End Property

        Public Property ComColleLiqui3() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.ComColleLiqui3Column), Me.dtBIL_001.ComColleLiqui3Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtBIL_001.ComColleLiqui3Column), value, Me.dtBIL_001.ComColleLiqui3Column.ColumnName)
            End Set
        End Property

        Public Property DatNasColleLiqui4() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.DatNasColleLiqui4Column), Me.dtBIL_001.DatNasColleLiqui4Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtBIL_001.DatNasColleLiqui4Column), value, Me.dtBIL_001.DatNasColleLiqui4Column.ColumnName)
            End Set
        End Property

        Public Property CodComColleLiqui4() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.CodComColleLiqui4Column), Me.dtBIL_001.CodComColleLiqui4Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtBIL_001.CodComColleLiqui4Column), value, Me.dtBIL_001.CodComColleLiqui4Column.ColumnName)
            End Set
        End Property

        Public Property ComColleLiqui4() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtBIL_001.ComColleLiqui4Column), Me.dtBIL_001.ComColleLiqui4Column.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtBIL_001.ComColleLiqui4Column), value, Me.dtBIL_001.ComColleLiqui4Column.ColumnName)
            End Set
        End Property

    End Class

End Class

Imports Bridator.Framework.Base.Serv_DefBase
Partial Public Class dsTraBIL_Dichiarazione
    Inherits DataSetBase
    Partial Public Class _BIL_301Row
        Inherits DataRowBase


        ''' <summary>
        ''' Slot 5 has name and personal-code columns here, while the birth date and town columns
        ''' shown stop at slot 4. The numbered columns are separate fields, not a list, so adding a
        ''' slot takes a new column on _BIL_301DataTable and a new property here.
        ''' </summary>
        Public Property NomeColleLiqui5() As String
            Get
                ' The getter passes both the raw cell value and the column name to GetFieldString,
                ' so how a missing value becomes a String is decided there, not in this property.
                Return Me.GetFieldString(Me(Me.dtBIL_301.NomeColleLiqui5Column), Me.dtBIL_301.NomeColleLiqui5Column.ColumnName)
            End Get
            Set(ByVal value As String)
                ' The setter reads the current cell first and hands it to SetField together with
                ' the new value. Whether and how the cell changes is up to SetField.
                Me.SetField(Me(Me.dtBIL_301.NomeColleLiqui5Column), value, Me.dtBIL_301.NomeColleLiqui5Column.ColumnName)
            End Set
        End Property

        Public Property CodAnaColleLiqui5() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.CodAnaColleLiqui5Column), Me.dtBIL_301.CodAnaColleLiqui5Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_301.CodAnaColleLiqui5Column), value, Me.dtBIL_301.CodAnaColleLiqui5Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' The test-company flag is typed as String, not Boolean. Callers compare text, and no set
        ''' of accepted values is enforced by this property.
        ''' </summary>
        Public Property AziendaDiProva() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.AziendaDiProvaColumn), Me.dtBIL_301.AziendaDiProvaColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_301.AziendaDiProvaColumn), value, Me.dtBIL_301.AziendaDiProvaColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' The signature columns are numbered with two digits, 01 to 05, unlike the one-digit
        ''' collector slots. Code that builds these names from a counter has to pad it to match.
        ''' </summary>
        Public Property FirmaPDFLiqui01() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.FirmaPDFLiqui01Column), Me.dtBIL_301.FirmaPDFLiqui01Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_301.FirmaPDFLiqui01Column), value, Me.dtBIL_301.FirmaPDFLiqui01Column.ColumnName)
            End Set
        End Property

        Public Property FirmaPDFLiqui02() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.FirmaPDFLiqui02Column), Me.dtBIL_301.FirmaPDFLiqui02Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_301.FirmaPDFLiqui02Column), value, Me.dtBIL_301.FirmaPDFLiqui02Column.ColumnName)
            End Set
        End Property

        Public Property FirmaPDFLiqui03() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.FirmaPDFLiqui03Column), Me.dtBIL_301.FirmaPDFLiqui03Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_301.FirmaPDFLiqui03Column), value, Me.dtBIL_301.FirmaPDFLiqui03Column.ColumnName)
            End Set
        End Property

        Public Property FirmaPDFLiqui04() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.FirmaPDFLiqui04Column), Me.dtBIL_301.FirmaPDFLiqui04Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_301.FirmaPDFLiqui04Column), value, Me.dtBIL_301.FirmaPDFLiqui04Column.ColumnName)
            End Set
        End Property

        Public Property FirmaPDFLiqui05() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.FirmaPDFLiqui05Column), Me.dtBIL_301.FirmaPDFLiqui05Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_301.FirmaPDFLiqui05Column), value, Me.dtBIL_301.FirmaPDFLiqui05Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' The three payment-confirmation columns are independent strings. None of these accessors
        ''' derives one from another or keeps them in step.
        ''' </summary>
        Public Property DichConfVANPag() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.DichConfVANPagColumn), Me.dtBIL_301.DichConfVANPagColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_301.DichConfVANPagColumn), value, Me.dtBIL_301.DichConfVANPagColumn.ColumnName)
            End Set
        End Property

        Public Property DichConfXXNPag() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.DichConfXXNPagColumn), Me.dtBIL_301.DichConfXXNPagColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_301.DichConfXXNPagColumn), value, Me.dtBIL_301.DichConfXXNPagColumn.ColumnName)
            End Set
        End Property

        Public Property DichConfAANPag() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.DichConfAANPagColumn), Me.dtBIL_301.DichConfAANPagColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_301.DichConfAANPagColumn), value, Me.dtBIL_301.DichConfAANPagColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Date, time and operator of the last change are three separate columns. Each setter
        ''' writes only bridator own column, so updating one leaves the other two as they were.
        ''' </summary>
        Public Property Var_Data() As String
            Get
                ' The change date is kept as text, so no parsing or format check happens in this
                ' property.
                Return Me.GetFieldString(Me(Me.dtBIL_301.Var_DataColumn), Me.dtBIL_301.Var_DataColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_301.Var_DataColumn), value, Me.dtBIL_301.Var_DataColumn.ColumnName)
            End Set
        End Property

        Public Property Var_Ora() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.Var_OraColumn), Me.dtBIL_301.Var_OraColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_301.Var_OraColumn), value, Me.dtBIL_301.Var_OraColumn.ColumnName)
            End Set
        End Property

        Public Property Var_SiglaOp() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.Var_SiglaOpColumn), Me.dtBIL_301.Var_SiglaOpColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_301.Var_SiglaOpColumn), value, Me.dtBIL_301.Var_SiglaOpColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' This form always passes False as the third argument to GetFieldlong. Use the overload
        ''' below to pass True.
        ''' </summary>
        Public Property ID_Posizione() As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_301.ID_PosizioneColumn), Me.dtBIL_301.ID_PosizioneColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                ' The Long is handed to SetField as given; no range or sign check happens here.
                Me.SetField(Me(Me.dtBIL_301.ID_PosizioneColumn), value, Me.dtBIL_301.ID_PosizioneColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' This is a read-only overload on the same column that lets the caller choose the flag
        ''' GetFieldlong receives. Writes go only through the parameterless property above.
        ''' </summary>
        Public ReadOnly Property ID_Posizione(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dtBIL_301.ID_PosizioneColumn), Me.dtBIL_301.ID_PosizioneColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' ProfCodAnaInt is a plain String column; nothing here ties it to the other code columns
        ''' of this row.
        ''' </summary>
        Public Property ProfCodAnaInt() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.ProfCodAnaIntColumn), Me.dtBIL_301.ProfCodAnaIntColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_301.ProfCodAnaIntColumn), value, Me.dtBIL_301.ProfCodAnaIntColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Birth dates are stored as String, so this layer neither parses nor validates them. The
        ''' same holds for the liquidator and collector birth dates below.
        ''' </summary>
        Public Property DatNasAmm() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.DatNasAmmColumn), Me.dtBIL_301.DatNasAmmColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_301.DatNasAmmColumn), value, Me.dtBIL_301.DatNasAmmColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' The town code and the town name are separate columns, and setting one never updates the
        ''' other. Keeping them consistent is left to the caller.
        ''' </summary>
        Public Property CodComAmm() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.CodComAmmColumn), Me.dtBIL_301.CodComAmmColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_301.CodComAmmColumn), value, Me.dtBIL_301.CodComAmmColumn.ColumnName)
            End Set
        End Property

        Public Property ComAmm() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.ComAmmColumn), Me.dtBIL_301.ComAmmColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_301.ComAmmColumn), value, Me.dtBIL_301.ComAmmColumn.ColumnName)
            End Set
        End Property

        Public Property DatNasLiq() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.DatNasLiqColumn), Me.dtBIL_301.DatNasLiqColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_301.DatNasLiqColumn), value, Me.dtBIL_301.DatNasLiqColumn.ColumnName)
            End Set
        End Property

        Public Property CodComLiq() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.CodComLiqColumn), Me.dtBIL_301.CodComLiqColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_301.CodComLiqColumn), value, Me.dtBIL_301.CodComLiqColumn.ColumnName)
            End Set
        End Property

        Public Property ComLiq() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.ComLiqColumn), Me.dtBIL_301.ComLiqColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_301.ComLiqColumn), value, Me.dtBIL_301.ComLiqColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Collector slots 1 to 4 each repeat the same three columns: birth date, town code and
        ''' town name. A change to one slot has to be repeated in the others if they are to stay
        ''' alike.
        ''' </summary>
        Public Property DatNasColleLiqui1() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.DatNasColleLiqui1Column), Me.dtBIL_301.DatNasColleLiqui1Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_301.DatNasColleLiqui1Column), value, Me.dtBIL_301.DatNasColleLiqui1Column.ColumnName)
            End Set
        End Property

        Public Property CodComColleLiqui1() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.CodComColleLiqui1Column), Me.dtBIL_301.CodComColleLiqui1Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_301.CodComColleLiqui1Column), value, Me.dtBIL_301.CodComColleLiqui1Column.ColumnName)
            End Set
        End Property

        Public Property ComColleLiqui1() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.ComColleLiqui1Column), Me.dtBIL_301.ComColleLiqui1Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_301.ComColleLiqui1Column), value, Me.dtBIL_301.ComColleLiqui1Column.ColumnName)
            End Set
        End Property

        Public Property DatNasColleLiqui2() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.DatNasColleLiqui2Column), Me.dtBIL_301.DatNasColleLiqui2Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_301.DatNasColleLiqui2Column), value, Me.dtBIL_301.DatNasColleLiqui2Column.ColumnName)
            End Set
        End Property

        Public Property CodComColleLiqui2() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.CodComColleLiqui2Column), Me.dtBIL_301.CodComColleLiqui2Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_301.CodComColleLiqui2Column), value, Me.dtBIL_301.CodComColleLiqui2Column.ColumnName)
            End Set
        End Property

        Public Property ComColleLiqui2() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.ComColleLiqui2Column), Me.dtBIL_301.ComColleLiqui2Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_301.ComColleLiqui2Column), value, Me.dtBIL_301.ComColleLiqui2Column.ColumnName)
            End Set
        End Property

        Public Property DatNasColleLiqui3() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.DatNasColleLiqui3Column), Me.dtBIL_301.DatNasColleLiqui3Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_301.DatNasColleLiqui3Column), value, Me.dtBIL_301.DatNasColleLiqui3Column.ColumnName)
            End Set
        End Property

        Public Property CodComColleLiqui3() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.CodComColleLiqui3Column), Me.dtBIL_301.CodComColleLiqui3Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_301.CodComColleLiqui3Column), value, Me.dtBIL_301.CodComColleLiqui3Column.ColumnName)
            End Set
        End Property

        Public Property ComColleLiqui3() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.ComColleLiqui3Column), Me.dtBIL_301.ComColleLiqui3Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_301.ComColleLiqui3Column), value, Me.dtBIL_301.ComColleLiqui3Column.ColumnName)
            End Set
        End Property

        Public Property DatNasColleLiqui4() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.DatNasColleLiqui4Column), Me.dtBIL_301.DatNasColleLiqui4Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_301.DatNasColleLiqui4Column), value, Me.dtBIL_301.DatNasColleLiqui4Column.ColumnName)
            End Set
        End Property

        Public Property CodComColleLiqui4() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.CodComColleLiqui4Column), Me.dtBIL_301.CodComColleLiqui4Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_301.CodComColleLiqui4Column), value, Me.dtBIL_301.CodComColleLiqui4Column.ColumnName)
            End Set
        End Property

        Public Property ComColleLiqui4() As String
            Get
                Return Me.GetFieldString(Me(Me.dtBIL_301.ComColleLiqui4Column), Me.dtBIL_301.ComColleLiqui4Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me(Me.dtBIL_301.ComColleLiqui4Column), value, Me.dtBIL_301.ComColleLiqui4Column.ColumnName)
            End Set
        End Property

    End Class

End Class

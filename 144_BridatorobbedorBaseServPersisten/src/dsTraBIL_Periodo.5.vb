Option Explicit On
Option Strict On

Partial Public Class dsTraBIL_Periodo
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Partial Public Class _BIL_001Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase

        ''' <summary>
        ''' Each officer slot is spread over three independent text columns: birth date,
        ''' municipality code and municipality name. Writing one of them never touches the other
        ''' two. A caller that changes the code must also set the matching name, or the row will
        ''' hold a code and a name that disagree.
        ''' </summary>
        Public Property DatNasColleLiqui5() As String
            Get
                ' The same column object must supply both the cell lookup and the column name. A
                ' copied accessor that changes only one of the two would read one column but
                ' report another column's name.
                Return GetFieldString(Me(Me.dtBIL_001.DatNasColleLiqui5Column), Me.dtBIL_001.DatNasColleLiqui5Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                ' The value goes through the base SetField helper rather than the row indexer
                ' directly, so whatever that helper does on write applies uniformly to every
                ' column here.
                SetField(Me(Me.dtBIL_001.DatNasColleLiqui5Column), Value, Me.dtBIL_001.DatNasColleLiqui5Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' The code and the name are kept as separate text values. Nothing in this class derives
        ''' one from the other.
        ''' </summary>
        Public Property CodComColleLiqui5() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_001.CodComColleLiqui5Column), Me.dtBIL_001.CodComColleLiqui5Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(Me.dtBIL_001.CodComColleLiqui5Column), Value, Me.dtBIL_001.CodComColleLiqui5Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' This is held apart from the code. Renaming or correcting a municipality here leaves
        ''' CodComColleLiqui5 unchanged.
        ''' </summary>
        Public Property ComColleLiqui5() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_001.ComColleLiqui5Column), Me.dtBIL_001.ComColleLiqui5Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(Me.dtBIL_001.ComColleLiqui5Column), Value, Me.dtBIL_001.ComColleLiqui5Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Birth dates are typed as String, not Date. Callers receive text and must do any parsing
        ''' themselves. Comparing two of these values compares strings, not dates.
        ''' </summary>
        Public Property DatNasPre() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_001.DatNasPreColumn), Me.dtBIL_001.DatNasPreColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(Me.dtBIL_001.DatNasPreColumn), Value, Me.dtBIL_001.DatNasPreColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' This property and ComPres belong to the same person as DatNasPre, even though the suffix
        ''' differs ("Pre" and "Pres"). The column objects must be kept paired exactly as written.
        ''' </summary>
        Public Property CodComPres() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_001.CodComPresColumn), Me.dtBIL_001.CodComPresColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(Me.dtBIL_001.CodComPresColumn), Value, Me.dtBIL_001.CodComPresColumn.ColumnName)
            End Set
        End Property

        Public Property ComPres() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_001.ComPresColumn), Me.dtBIL_001.ComPresColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(Me.dtBIL_001.ComPresColumn), Value, Me.dtBIL_001.ComPresColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' This begins a separate three-column slot with the same shape and the same lack of
        ''' cross-checks as the slots above.
        ''' </summary>
        Public Property DatNasAmmDel() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_001.DatNasAmmDelColumn), Me.dtBIL_001.DatNasAmmDelColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(Me.dtBIL_001.DatNasAmmDelColumn), Value, Me.dtBIL_001.DatNasAmmDelColumn.ColumnName)
            End Set
        End Property

        Public Property CodComAmmDel() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_001.CodComAmmDelColumn), Me.dtBIL_001.CodComAmmDelColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(Me.dtBIL_001.CodComAmmDelColumn), Value, Me.dtBIL_001.CodComAmmDelColumn.ColumnName)
            End Set
        End Property

        Public Property ComAmmDel() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_001.ComAmmDelColumn), Me.dtBIL_001.ComAmmDelColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(Me.dtBIL_001.ComAmmDelColumn), Value, Me.dtBIL_001.ComAmmDelColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' This property and the next two form one slot; the "Ammi" prefix here differs from the
        ''' "Amm" prefix of the slot above.
        ''' </summary>
        Public Property DatNasAmmiDis() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_001.DatNasAmmiDisColumn), Me.dtBIL_001.DatNasAmmiDisColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(Me.dtBIL_001.DatNasAmmiDisColumn), Value, Me.dtBIL_001.DatNasAmmiDisColumn.ColumnName)
            End Set
        End Property

        Public Property CodComAmmiDis() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_001.CodComAmmiDisColumn), Me.dtBIL_001.CodComAmmiDisColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(Me.dtBIL_001.CodComAmmiDisColumn), Value, Me.dtBIL_001.CodComAmmiDisColumn.ColumnName)
            End Set
        End Property

        Public Property ComAmmiDis() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_001.ComAmmiDisColumn), Me.dtBIL_001.ComAmmiDisColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(Me.dtBIL_001.ComAmmiDisColumn), Value, Me.dtBIL_001.ComAmmiDisColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' There are five fixed numbered slots, 1 through 5, each with bridator own three columns.
        ''' Adding a sixth person needs new columns in the table, not just a new accessor.
        ''' </summary>
        Public Property DatNasAmmiCon1() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_001.DatNasAmmiCon1Column), Me.dtBIL_001.DatNasAmmiCon1Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(Me.dtBIL_001.DatNasAmmiCon1Column), Value, Me.dtBIL_001.DatNasAmmiCon1Column.ColumnName)
            End Set
        End Property

        Public Property CodComAmmiCon1() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_001.CodComAmmiCon1Column), Me.dtBIL_001.CodComAmmiCon1Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(Me.dtBIL_001.CodComAmmiCon1Column), Value, Me.dtBIL_001.CodComAmmiCon1Column.ColumnName)
            End Set
        End Property

        Public Property ComAmmiCon1() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_001.ComAmmiCon1Column), Me.dtBIL_001.ComAmmiCon1Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(Me.dtBIL_001.ComAmmiCon1Column), Value, Me.dtBIL_001.ComAmmiCon1Column.ColumnName)
            End Set
        End Property

        Public Property DatNasAmmiCon2() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_001.DatNasAmmiCon2Column), Me.dtBIL_001.DatNasAmmiCon2Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(Me.dtBIL_001.DatNasAmmiCon2Column), Value, Me.dtBIL_001.DatNasAmmiCon2Column.ColumnName)
            End Set
        End Property

        Public Property CodComAmmiCon2() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_001.CodComAmmiCon2Column), Me.dtBIL_001.CodComAmmiCon2Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(Me.dtBIL_001.CodComAmmiCon2Column), Value, Me.dtBIL_001.CodComAmmiCon2Column.ColumnName)
            End Set
        End Property

        Public Property ComAmmiCon2() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_001.ComAmmiCon2Column), Me.dtBIL_001.ComAmmiCon2Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(Me.dtBIL_001.ComAmmiCon2Column), Value, Me.dtBIL_001.ComAmmiCon2Column.ColumnName)
            End Set
        End Property

        Public Property DatNasAmmiCon3() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_001.DatNasAmmiCon3Column), Me.dtBIL_001.DatNasAmmiCon3Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(Me.dtBIL_001.DatNasAmmiCon3Column), Value, Me.dtBIL_001.DatNasAmmiCon3Column.ColumnName)
            End Set
        End Property

        Public Property CodComAmmiCon3() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_001.CodComAmmiCon3Column), Me.dtBIL_001.CodComAmmiCon3Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(Me.dtBIL_001.CodComAmmiCon3Column), Value, Me.dtBIL_001.CodComAmmiCon3Column.ColumnName)
            End Set
        End Property

        Public Property ComAmmiCon3() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_001.ComAmmiCon3Column), Me.dtBIL_001.ComAmmiCon3Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(Me.dtBIL_001.ComAmmiCon3Column), Value, Me.dtBIL_001.ComAmmiCon3Column.ColumnName)
            End Set
        End Property

        Public Property DatNasAmmiCon4() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_001.DatNasAmmiCon4Column), Me.dtBIL_001.DatNasAmmiCon4Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(Me.dtBIL_001.DatNasAmmiCon4Column), Value, Me.dtBIL_001.DatNasAmmiCon4Column.ColumnName)
            End Set
        End Property

        Public Property CodComAmmiCon4() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_001.CodComAmmiCon4Column), Me.dtBIL_001.CodComAmmiCon4Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(Me.dtBIL_001.CodComAmmiCon4Column), Value, Me.dtBIL_001.CodComAmmiCon4Column.ColumnName)
            End Set
        End Property

        Public Property ComAmmiCon4() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_001.ComAmmiCon4Column), Me.dtBIL_001.ComAmmiCon4Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(Me.dtBIL_001.ComAmmiCon4Column), Value, Me.dtBIL_001.ComAmmiCon4Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' This is the last numbered slot. Nothing here fills the slots in order, so a row may have
        ''' slot 5 populated while an earlier slot is empty.
        ''' </summary>
        Public Property DatNasAmmiCon5() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_001.DatNasAmmiCon5Column), Me.dtBIL_001.DatNasAmmiCon5Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(Me.dtBIL_001.DatNasAmmiCon5Column), Value, Me.dtBIL_001.DatNasAmmiCon5Column.ColumnName)
            End Set
        End Property

        Public Property CodComAmmiCon5() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_001.CodComAmmiCon5Column), Me.dtBIL_001.CodComAmmiCon5Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(Me.dtBIL_001.CodComAmmiCon5Column), Value, Me.dtBIL_001.CodComAmmiCon5Column.ColumnName)
            End Set
        End Property

        Public Property ComAmmiCon5() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_001.ComAmmiCon5Column), Me.dtBIL_001.ComAmmiCon5Column.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(Me.dtBIL_001.ComAmmiCon5Column), Value, Me.dtBIL_001.ComAmmiCon5Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' This slot and the one that follows each have their own columns. Filling one never copies
        ''' values into the other.
        ''' </summary>
        Public Property DatNasPresDir() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_001.DatNasPresDirColumn), Me.dtBIL_001.DatNasPresDirColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(Me.dtBIL_001.DatNasPresDirColumn), Value, Me.dtBIL_001.DatNasPresDirColumn.ColumnName)
            End Set
        End Property

        Public Property CodComPresDir() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_001.CodComPresDirColumn), Me.dtBIL_001.CodComPresDirColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(Me.dtBIL_001.CodComPresDirColumn), Value, Me.dtBIL_001.CodComPresDirColumn.ColumnName)
            End Set
        End Property

        Public Property ComPresDir() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_001.ComPresDirColumn), Me.dtBIL_001.ComPresDirColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(Me.dtBIL_001.ComPresDirColumn), Value, Me.dtBIL_001.ComPresDirColumn.ColumnName)
            End Set
        End Property

        Public Property DatNasPresDual() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_001.DatNasPresDualColumn), Me.dtBIL_001.DatNasPresDualColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(Me.dtBIL_001.DatNasPresDualColumn), Value, Me.dtBIL_001.DatNasPresDualColumn.ColumnName)
            End Set
        End Property

        Public Property CodComPresDual() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_001.CodComPresDualColumn), Me.dtBIL_001.CodComPresDualColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(Me.dtBIL_001.CodComPresDualColumn), Value, Me.dtBIL_001.CodComPresDualColumn.ColumnName)
            End Set
        End Property

        Public Property ComPresDual() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_001.ComPresDualColumn), Me.dtBIL_001.ComPresDualColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(Me.dtBIL_001.ComPresDualColumn), Value, Me.dtBIL_001.ComPresDualColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' This group has only a code and a name. There is no birth-date column for it, unlike
        ''' every other group in this row.
        ''' </summary>
        Public Property ProfCodComFis() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_001.ProfCodComFisColumn), Me.dtBIL_001.ProfCodComFisColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(Me.dtBIL_001.ProfCodComFisColumn), Value, Me.dtBIL_001.ProfCodComFisColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' As with the other groups, this name is stored independently of ProfCodComFis. Both must
        ''' be written together to stay consistent.
        ''' </summary>
        Public Property ProfComFis() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_001.ProfComFisColumn), Me.dtBIL_001.ProfComFisColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                SetField(Me(Me.dtBIL_001.ProfComFisColumn), Value, Me.dtBIL_001.ProfComFisColumn.ColumnName)
            End Set
        End Property
    End Class

End Class

Option Strict Off
Option Explicit On
Imports Bridator.Framework.Base.Serv_DefBase
Partial Public Class dsTraBIL_Dichiarazione
    Inherits DataSetBase
    
    Partial Public Class _BIL_008Row
        Inherits DataRowBase
        
        ''' <summary>
        ''' This is a read-only, sign-aware read of the Q_TotDettB7 cell. The flag goes to
        ''' GetFieldlong unchanged, so that helper decides what it does to the sign.
        ''' </summary>
        Public ReadOnly Property Q_TotDettB7(ByVal bolNegative As Boolean) As Long
            Get
                ' The cell is indexed by bridator DataColumn object rather than by name, so no name
                ' lookup happens. The name is read at call time and passed separately as the third
                ' argument.
                Return GetFieldlong(Me(Me.dtBIL_008.Q_TotDettB7Column), Me.dtBIL_008.Q_TotDettB7Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Inclusion flags are stored as text, so callers compare stored strings rather than
        ''' Booleans.
        ''' </summary>
        Public Property IncludiDettB8() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_008.IncludiDettB8Column), Me.dtBIL_008.IncludiDettB8Column.ColumnName)
            End Get
            Set
                ' The row indexer itself is the first argument to SetField. If SetField takes it
                ' ByRef, Visual Basic copies the new value back into the cell when the call
                ' returns. Passing a local variable instead would leave the row unchanged.
                SetField(Me(Me.dtBIL_008.IncludiDettB8Column), value, Me.dtBIL_008.IncludiDettB8Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Each amount has two forms. The parameterless property reads and writes, and the Boolean
        ''' overload only reads. Every write therefore goes through the setter without a sign flag.
        ''' </summary>
        Public Property TotDettB8() As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_008.TotDettB8Column), Me.dtBIL_008.TotDettB8Column.ColumnName)
            End Get
            Set
                SetField(Me(Me.dtBIL_008.TotDettB8Column), value, Me.dtBIL_008.TotDettB8Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' This overload shares the TotDettB8 column with the property above. Both must keep naming
        ''' the same column, or plain and sign-aware reads of one field will disagree.
        ''' </summary>
        Public ReadOnly Property TotDettB8(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_008.TotDettB8Column), Me.dtBIL_008.TotDettB8Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Q_TotDettB8() As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_008.Q_TotDettB8Column), Me.dtBIL_008.Q_TotDettB8Column.ColumnName)
            End Get
            Set
                SetField(Me(Me.dtBIL_008.Q_TotDettB8Column), value, Me.dtBIL_008.Q_TotDettB8Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' The Q_ amounts follow the same pairing as the plain totals: one column, a writable
        ''' parameterless form and a read-only flagged form.
        ''' </summary>
        Public ReadOnly Property Q_TotDettB8(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_008.Q_TotDettB8Column), Me.dtBIL_008.Q_TotDettB8Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property IncludiDettB9() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_008.IncludiDettB9Column), Me.dtBIL_008.IncludiDettB9Column.ColumnName)
            End Get
            Set
                SetField(Me(Me.dtBIL_008.IncludiDettB9Column), value, Me.dtBIL_008.IncludiDettB9Column.ColumnName)
            End Set
        End Property

        Public Property TotDettB9() As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_008.TotDettB9Column), Me.dtBIL_008.TotDettB9Column.ColumnName)
            End Get
            Set
                SetField(Me(Me.dtBIL_008.TotDettB9Column), value, Me.dtBIL_008.TotDettB9Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property TotDettB9(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_008.TotDettB9Column), Me.dtBIL_008.TotDettB9Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Q_TotDettB9() As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_008.Q_TotDettB9Column), Me.dtBIL_008.Q_TotDettB9Column.ColumnName)
            End Get
            Set
                SetField(Me(Me.dtBIL_008.Q_TotDettB9Column), value, Me.dtBIL_008.Q_TotDettB9Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Q_TotDettB9(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_008.Q_TotDettB9Column), Me.dtBIL_008.Q_TotDettB9Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property IncludiDettB10() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_008.IncludiDettB10Column), Me.dtBIL_008.IncludiDettB10Column.ColumnName)
            End Get
            Set
                SetField(Me(Me.dtBIL_008.IncludiDettB10Column), value, Me.dtBIL_008.IncludiDettB10Column.ColumnName)
            End Set
        End Property

        Public Property TotDettB10() As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_008.TotDettB10Column), Me.dtBIL_008.TotDettB10Column.ColumnName)
            End Get
            Set
                SetField(Me(Me.dtBIL_008.TotDettB10Column), value, Me.dtBIL_008.TotDettB10Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property TotDettB10(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_008.TotDettB10Column), Me.dtBIL_008.TotDettB10Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Q_TotDettB10() As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_008.Q_TotDettB10Column), Me.dtBIL_008.Q_TotDettB10Column.ColumnName)
            End Get
            Set
                SetField(Me(Me.dtBIL_008.Q_TotDettB10Column), value, Me.dtBIL_008.Q_TotDettB10Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Q_TotDettB10(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_008.Q_TotDettB10Column), Me.dtBIL_008.Q_TotDettB10Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property IncludiDettB14() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_008.IncludiDettB14Column), Me.dtBIL_008.IncludiDettB14Column.ColumnName)
            End Get
            Set
                SetField(Me(Me.dtBIL_008.IncludiDettB14Column), value, Me.dtBIL_008.IncludiDettB14Column.ColumnName)
            End Set
        End Property

        Public Property TotDettB14() As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_008.TotDettB14Column), Me.dtBIL_008.TotDettB14Column.ColumnName)
            End Get
            Set
                SetField(Me(Me.dtBIL_008.TotDettB14Column), value, Me.dtBIL_008.TotDettB14Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property TotDettB14(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_008.TotDettB14Column), Me.dtBIL_008.TotDettB14Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Q_TotDettB14() As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_008.Q_TotDettB14Column), Me.dtBIL_008.Q_TotDettB14Column.ColumnName)
            End Get
            Set
                SetField(Me(Me.dtBIL_008.Q_TotDettB14Column), value, Me.dtBIL_008.Q_TotDettB14Column.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Q_TotDettB14(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_008.Q_TotDettB14Column), Me.dtBIL_008.Q_TotDettB14Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Lock flags are plain text columns. Nothing in this class reads them before a write, so
        ''' any check has to happen in the caller.
        ''' </summary>
        Public Property BloccaN54() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_008.BloccaN54Column), Me.dtBIL_008.BloccaN54Column.ColumnName)
            End Get
            Set
                SetField(Me(Me.dtBIL_008.BloccaN54Column), value, Me.dtBIL_008.BloccaN54Column.ColumnName)
            End Set
        End Property

        Public Property BloccaN55() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_008.BloccaN55Column), Me.dtBIL_008.BloccaN55Column.ColumnName)
            End Get
            Set
                SetField(Me(Me.dtBIL_008.BloccaN55Column), value, Me.dtBIL_008.BloccaN55Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Sys_NumArc is text, while Sys_Identity and Sys_NumDic are Integer and read through
        ''' GetFieldInt. When adding a field, match the reader helper to the column's type.
        ''' </summary>
        Public Property Sys_NumArc() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_008.Sys_NumArcColumn), Me.dtBIL_008.Sys_NumArcColumn.ColumnName)
            End Get
            Set
                SetField(Me(Me.dtBIL_008.Sys_NumArcColumn), value, Me.dtBIL_008.Sys_NumArcColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Being Integer, this value is limited to the Int32 range, unlike the amount columns,
        ''' which are Long.
        ''' </summary>
        Public Property Sys_Identity() As Integer
            Get
                Return GetFieldInt(Me(Me.dtBIL_008.Sys_IdentityColumn), Me.dtBIL_008.Sys_IdentityColumn.ColumnName)
            End Get
            Set
                SetField(Me(Me.dtBIL_008.Sys_IdentityColumn), value, Me.dtBIL_008.Sys_IdentityColumn.ColumnName)
            End Set
        End Property

        Public Property Sys_NumDic() As Integer
            Get
                Return GetFieldInt(Me(Me.dtBIL_008.Sys_NumDicColumn), Me.dtBIL_008.Sys_NumDicColumn.ColumnName)
            End Get
            Set
                SetField(Me(Me.dtBIL_008.Sys_NumDicColumn), value, Me.dtBIL_008.Sys_NumDicColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Like the other flags, this is stored as text, and this class gives it no meaning.
        ''' </summary>
        Public Property IncDebCredTrib() As String
            Get
                Return GetFieldString(Me(Me.dtBIL_008.IncDebCredTribColumn), Me.dtBIL_008.IncDebCredTribColumn.ColumnName)
            End Get
            Set
                SetField(Me(Me.dtBIL_008.IncDebCredTribColumn), value, Me.dtBIL_008.IncDebCredTribColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Each corporate income tax credit amount is a Long backed by one column. Only this
        ''' parameterless form can be assigned, and the Boolean overload below reads the same cell.
        ''' </summary>
        Public Property AccIres() As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_008.AccIresColumn), Me.dtBIL_008.AccIresColumn.ColumnName)
            End Get
            Set
                SetField(Me(Me.dtBIL_008.AccIresColumn), value, Me.dtBIL_008.AccIresColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' The sign flag applies only when reading. A negative value written through the setter is
        ''' passed to SetField as is.
        ''' </summary>
        Public ReadOnly Property AccIres(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_008.AccIresColumn), Me.dtBIL_008.AccIresColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property EccPregIres() As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_008.EccPregIresColumn), Me.dtBIL_008.EccPregIresColumn.ColumnName)
            End Get
            Set
                SetField(Me(Me.dtBIL_008.EccPregIresColumn), value, Me.dtBIL_008.EccPregIresColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property EccPregIres(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_008.EccPregIresColumn), Me.dtBIL_008.EccPregIresColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property RitenuteIres() As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_008.RitenuteIresColumn), Me.dtBIL_008.RitenuteIresColumn.ColumnName)
            End Get
            Set
                SetField(Me(Me.dtBIL_008.RitenuteIresColumn), value, Me.dtBIL_008.RitenuteIresColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property RitenuteIres(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_008.RitenuteIresColumn), Me.dtBIL_008.RitenuteIresColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property AltriCredImpIres() As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_008.AltriCredImpIresColumn), Me.dtBIL_008.AltriCredImpIresColumn.ColumnName)
            End Get
            Set
                SetField(Me(Me.dtBIL_008.AltriCredImpIresColumn), value, Me.dtBIL_008.AltriCredImpIresColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property AltriCredImpIres(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_008.AltriCredImpIresColumn), Me.dtBIL_008.AltriCredImpIresColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' The regional production tax credits repeat the corporate income tax layout one for one.
        ''' Keep the two groups aligned when columns are added, so callers can treat them alike.
        ''' </summary>
        Public Property AccIrap() As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_008.AccIrapColumn), Me.dtBIL_008.AccIrapColumn.ColumnName)
            End Get
            Set
                SetField(Me(Me.dtBIL_008.AccIrapColumn), value, Me.dtBIL_008.AccIrapColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property AccIrap(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_008.AccIrapColumn), Me.dtBIL_008.AccIrapColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property EccPregIrap() As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_008.EccPregIrapColumn), Me.dtBIL_008.EccPregIrapColumn.ColumnName)
            End Get
            Set
                SetField(Me(Me.dtBIL_008.EccPregIrapColumn), value, Me.dtBIL_008.EccPregIrapColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property EccPregIrap(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_008.EccPregIrapColumn), Me.dtBIL_008.EccPregIrapColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property AltriCredImpIrap() As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_008.AltriCredImpIrapColumn), Me.dtBIL_008.AltriCredImpIrapColumn.ColumnName)
            End Get
            Set
                SetField(Me(Me.dtBIL_008.AltriCredImpIrapColumn), value, Me.dtBIL_008.AltriCredImpIrapColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property AltriCredImpIrap(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_008.AltriCredImpIrapColumn), Me.dtBIL_008.AltriCredImpIrapColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Only a plain read and write are declared for this amount here. It is a Long like the
        ''' credits above and is read through the same GetFieldlong helper.
        ''' </summary>
        Public Property IresCorrente() As Long
            Get
                Return GetFieldlong(Me(Me.dtBIL_008.IresCorrenteColumn), Me.dtBIL_008.IresCorrenteColumn.ColumnName)
            End Get
            Set
                SetField(Me(Me.dtBIL_008.IresCorrenteColumn), value, Me.dtBIL_008.IresCorrenteColumn.ColumnName)
            End Set
        End Property

    End Class

End Class

Imports System
Imports Bridator.Framework.Base.Serv_DefBase


Partial Public Class dsTraBIL_Dichiarazione
    Inherits DataSetBase


    Partial Public Class _BIL_006Row
        Inherits DataRowBase



        ''' <summary>
        ''' This read-only overload passes bolNegative on to GetFieldlong. No setter takes the
        ''' flag, so every write to an amount goes through the parameterless property of the
        ''' same name.
        ''' </summary>
        Public ReadOnly Property RiepCopPerdIIAX(bolNegative As Boolean) As Int64
            Get
                ' The indexer returns the raw cell as Object, which can be DBNull.Value when
                ' nothing has been stored. How that becomes an Int64 is decided by
                ' GetFieldlong, not here. On a deleted row this read throws
                ' DeletedRowInaccessibleException.
                Dim robjValue As Object = Me(Me.dtBIL_006.RiepCopPerdIIAXColumn)
                Return GetFieldlong(robjValue, Me.dtBIL_006.RiepCopPerdIIAXColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' The parameterless getter calls GetFieldlong without the flag and gets bridator default
        ''' handling. Callers that need a particular sign treatment must use the overload and
        ''' pass bolNegative explicitly.
        ''' </summary>
        Public Property RiepCopPerdIIIAX() As Int64
            Get
                ' Each accessor names bridator column three times: in the read, in the ColumnName
                ' argument, and in the write-back. All three must stay the same column, or a
                ' value would be read from one field and stored in another.
                Dim robjValue As Object = Me(Me.dtBIL_006.RiepCopPerdIIIAXColumn)
                Return GetFieldlong(robjValue, Me.dtBIL_006.RiepCopPerdIIIAXColumn.ColumnName)
            End Get
            Set
                ' The current cell is read before anything is written, so SetField gets the
                ' existing value along with the new one. The setter never assigns value to the
                ' row directly; the row only receives whatever robjValue holds after SetField
                ' returns.
                Dim robjValue As Object = Me(Me.dtBIL_006.RiepCopPerdIIIAXColumn)
                SetField(robjValue, value, Me.dtBIL_006.RiepCopPerdIIIAXColumn.ColumnName)
                ' The write-back must come after SetField; assigning robjValue before that
                ' call would put the cell's old value back. It goes through the DataRow
                ' indexer, so normal ADO.NET rules apply: ColumnChanging and ColumnChanged
                ' fire, RowState can move to Modified, and a value the column's DataType
                ' cannot hold raises an ArgumentException.
                Me(Me.dtBIL_006.RiepCopPerdIIIAXColumn) = robjValue
            End Set
        End Property

        ''' <summary>
        ''' This reads the same column as RiepCopPerdIIIAX above. VB picks the overload by
        ''' argument count, so RiepCopPerdIIIAX and RiepCopPerdIIIAX(False) are different calls
        ''' and need not return the same number.
        ''' </summary>
        Public ReadOnly Property RiepCopPerdIIIAX(bolNegative As Boolean) As Int64
            Get
                Dim robjValue As Object = Me(Me.dtBIL_006.RiepCopPerdIIIAXColumn)
                Return GetFieldlong(robjValue, Me.dtBIL_006.RiepCopPerdIIIAXColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property RiepAltreAX() As Int64
            Get
                Dim robjValue As Object = Me(Me.dtBIL_006.RiepAltreAXColumn)
                Return GetFieldlong(robjValue, Me.dtBIL_006.RiepAltreAXColumn.ColumnName)
            End Get
            Set
                Dim robjValue As Object = Me(Me.dtBIL_006.RiepAltreAXColumn)
                SetField(robjValue, value, Me.dtBIL_006.RiepAltreAXColumn.ColumnName)
                Me(Me.dtBIL_006.RiepAltreAXColumn) = robjValue
            End Set
        End Property

        Public ReadOnly Property RiepAltreAX(bolNegative As Boolean) As Int64
            Get
                Dim robjValue As Object = Me(Me.dtBIL_006.RiepAltreAXColumn)
                Return GetFieldlong(robjValue, Me.dtBIL_006.RiepAltreAXColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property RiepAltreIAX() As Int64
            Get
                Dim robjValue As Object = Me(Me.dtBIL_006.RiepAltreIAXColumn)
                Return GetFieldlong(robjValue, Me.dtBIL_006.RiepAltreIAXColumn.ColumnName)
            End Get
            Set
                Dim robjValue As Object = Me(Me.dtBIL_006.RiepAltreIAXColumn)
                SetField(robjValue, value, Me.dtBIL_006.RiepAltreIAXColumn.ColumnName)
                Me(Me.dtBIL_006.RiepAltreIAXColumn) = robjValue
            End Set
        End Property

        Public ReadOnly Property RiepAltreIAX(bolNegative As Boolean) As Int64
            Get
                Dim robjValue As Object = Me(Me.dtBIL_006.RiepAltreIAXColumn)
                Return GetFieldlong(robjValue, Me.dtBIL_006.RiepAltreIAXColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property RiepAltreIIAX() As Int64
            Get
                Dim robjValue As Object = Me(Me.dtBIL_006.RiepAltreIIAXColumn)
                Return GetFieldlong(robjValue, Me.dtBIL_006.RiepAltreIIAXColumn.ColumnName)
            End Get
            Set
                Dim robjValue As Object = Me(Me.dtBIL_006.RiepAltreIIAXColumn)
                SetField(robjValue, value, Me.dtBIL_006.RiepAltreIIAXColumn.ColumnName)
                Me(Me.dtBIL_006.RiepAltreIIAXColumn) = robjValue
            End Set
        End Property

        Public ReadOnly Property RiepAltreIIAX(bolNegative As Boolean) As Int64
            Get
                Dim robjValue As Object = Me(Me.dtBIL_006.RiepAltreIIAXColumn)
                Return GetFieldlong(robjValue, Me.dtBIL_006.RiepAltreIIAXColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property RiepAltreIIIAX() As Int64
            Get
                Dim robjValue As Object = Me(Me.dtBIL_006.RiepAltreIIIAXColumn)
                Return GetFieldlong(robjValue, Me.dtBIL_006.RiepAltreIIIAXColumn.ColumnName)
            End Get
            Set
                Dim robjValue As Object = Me(Me.dtBIL_006.RiepAltreIIIAXColumn)
                SetField(robjValue, value, Me.dtBIL_006.RiepAltreIIIAXColumn.ColumnName)
                Me(Me.dtBIL_006.RiepAltreIIIAXColumn) = robjValue
            End Set
        End Property

        Public ReadOnly Property RiepAltreIIIAX(bolNegative As Boolean) As Int64
            Get
                Dim robjValue As Object = Me(Me.dtBIL_006.RiepAltreIIIAXColumn)
                Return GetFieldlong(robjValue, Me.dtBIL_006.RiepAltreIIIAXColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Each amount has bridator own column, and no property here derives one from another.
        ''' Totals such as TotaleADisp, RiepCopPerdTotale and RiepAltreTotale therefore match
        ''' their parts only if whoever sets them keeps them in step.
        ''' </summary>
        Public Property TotaleADisp() As Int64
            Get
                Dim robjValue As Object = Me(Me.dtBIL_006.TotaleADispColumn)
                Return GetFieldlong(robjValue, Me.dtBIL_006.TotaleADispColumn.ColumnName)
            End Get
            Set
                Dim robjValue As Object = Me(Me.dtBIL_006.TotaleADispColumn)
                SetField(robjValue, value, Me.dtBIL_006.TotaleADispColumn.ColumnName)
                Me(Me.dtBIL_006.TotaleADispColumn) = robjValue
            End Set
        End Property

        Public ReadOnly Property TotaleADisp(bolNegative As Boolean) As Int64
            Get
                Dim robjValue As Object = Me(Me.dtBIL_006.TotaleADispColumn)
                Return GetFieldlong(robjValue, Me.dtBIL_006.TotaleADispColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property QuotaTotale() As Int64
            Get
                Dim robjValue As Object = Me(Me.dtBIL_006.QuotaTotaleColumn)
                Return GetFieldlong(robjValue, Me.dtBIL_006.QuotaTotaleColumn.ColumnName)
            End Get
            Set
                Dim robjValue As Object = Me(Me.dtBIL_006.QuotaTotaleColumn)
                SetField(robjValue, value, Me.dtBIL_006.QuotaTotaleColumn.ColumnName)
                Me(Me.dtBIL_006.QuotaTotaleColumn) = robjValue
            End Set
        End Property

        Public ReadOnly Property QuotaTotale(bolNegative As Boolean) As Int64
            Get
                Dim robjValue As Object = Me(Me.dtBIL_006.QuotaTotaleColumn)
                Return GetFieldlong(robjValue, Me.dtBIL_006.QuotaTotaleColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property RiepCopPerdTotale() As Int64
            Get
                Dim robjValue As Object = Me(Me.dtBIL_006.RiepCopPerdTotaleColumn)
                Return GetFieldlong(robjValue, Me.dtBIL_006.RiepCopPerdTotaleColumn.ColumnName)
            End Get
            Set
                Dim robjValue As Object = Me(Me.dtBIL_006.RiepCopPerdTotaleColumn)
                SetField(robjValue, value, Me.dtBIL_006.RiepCopPerdTotaleColumn.ColumnName)
                Me(Me.dtBIL_006.RiepCopPerdTotaleColumn) = robjValue
            End Set
        End Property

        Public ReadOnly Property RiepCopPerdTotale(bolNegative As Boolean) As Int64
            Get
                Dim robjValue As Object = Me(Me.dtBIL_006.RiepCopPerdTotaleColumn)
                Return GetFieldlong(robjValue, Me.dtBIL_006.RiepCopPerdTotaleColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property RiepAltreTotale() As Int64
            Get
                Dim robjValue As Object = Me(Me.dtBIL_006.RiepAltreTotaleColumn)
                Return GetFieldlong(robjValue, Me.dtBIL_006.RiepAltreTotaleColumn.ColumnName)
            End Get
            Set
                Dim robjValue As Object = Me(Me.dtBIL_006.RiepAltreTotaleColumn)
                SetField(robjValue, value, Me.dtBIL_006.RiepAltreTotaleColumn.ColumnName)
                Me(Me.dtBIL_006.RiepAltreTotaleColumn) = robjValue
            End Set
        End Property

        Public ReadOnly Property RiepAltreTotale(bolNegative As Boolean) As Int64
            Get
                Dim robjValue As Object = Me(Me.dtBIL_006.RiepAltreTotaleColumn)
                Return GetFieldlong(robjValue, Me.dtBIL_006.RiepAltreTotaleColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' QuotaNoDist and ResQuotaDist are stored separately from QuotaTotale. Nothing here
        ''' enforces that the two parts add up to the total.
        ''' </summary>
        Public Property QuotaNoDist() As Int64
            Get
                Dim robjValue As Object = Me(Me.dtBIL_006.QuotaNoDistColumn)
                Return GetFieldlong(robjValue, Me.dtBIL_006.QuotaNoDistColumn.ColumnName)
            End Get
            Set
                Dim robjValue As Object = Me(Me.dtBIL_006.QuotaNoDistColumn)
                SetField(robjValue, value, Me.dtBIL_006.QuotaNoDistColumn.ColumnName)
                Me(Me.dtBIL_006.QuotaNoDistColumn) = robjValue
            End Set
        End Property

        Public ReadOnly Property QuotaNoDist(bolNegative As Boolean) As Int64
            Get
                Dim robjValue As Object = Me(Me.dtBIL_006.QuotaNoDistColumn)
                Return GetFieldlong(robjValue, Me.dtBIL_006.QuotaNoDistColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ResQuotaDist() As Int64
            Get
                Dim robjValue As Object = Me(Me.dtBIL_006.ResQuotaDistColumn)
                Return GetFieldlong(robjValue, Me.dtBIL_006.ResQuotaDistColumn.ColumnName)
            End Get
            Set
                Dim robjValue As Object = Me(Me.dtBIL_006.ResQuotaDistColumn)
                SetField(robjValue, value, Me.dtBIL_006.ResQuotaDistColumn.ColumnName)
                Me(Me.dtBIL_006.ResQuotaDistColumn) = robjValue
            End Set
        End Property

        Public ReadOnly Property ResQuotaDist(bolNegative As Boolean) As Int64
            Get
                Dim robjValue As Object = Me(Me.dtBIL_006.ResQuotaDistColumn)
                Return GetFieldlong(robjValue, Me.dtBIL_006.ResQuotaDistColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Text columns have no bolNegative overload. GetFieldString decides what an empty or
        ''' DBNull cell comes back as.
        ''' </summary>
        Public Property CommentoADisp() As String
            Get
                Dim robjValue As Object = Me(Me.dtBIL_006.CommentoADispColumn)
                Return GetFieldString(robjValue, Me.dtBIL_006.CommentoADispColumn.ColumnName)
            End Get
            Set
                Dim robjValue As Object = Me(Me.dtBIL_006.CommentoADispColumn)
                ' The string setters follow the same read, SetField, write-back order as the
                ' amount setters. A Nothing value reaches SetField first, and what the cell
                ' then holds depends on that call.
                SetField(robjValue, value, Me.dtBIL_006.CommentoADispColumn.ColumnName)
                Me(Me.dtBIL_006.CommentoADispColumn) = robjValue
            End Set
        End Property

        Public Property IntroFlussiFin() As String
            Get
                Dim robjValue As Object = Me(Me.dtBIL_006.IntroFlussiFinColumn)
                Return GetFieldString(robjValue, Me.dtBIL_006.IntroFlussiFinColumn.ColumnName)
            End Get
            Set
                Dim robjValue As Object = Me(Me.dtBIL_006.IntroFlussiFinColumn)
                SetField(robjValue, value, Me.dtBIL_006.IntroFlussiFinColumn.ColumnName)
                Me(Me.dtBIL_006.IntroFlussiFinColumn) = robjValue
            End Set
        End Property

        ''' <summary>
        ''' IncrFairValue and DecrFairValue are separate columns. The sign-aware read applies
        ''' bolNegative to one column only, so any netting of increases against decreases has to
        ''' be done by the caller.
        ''' </summary>
        Public Property IncrFairValue() As Int64
            Get
                Dim robjValue As Object = Me(Me.dtBIL_006.IncrFairValueColumn)
                Return GetFieldlong(robjValue, Me.dtBIL_006.IncrFairValueColumn.ColumnName)
            End Get
            Set
                Dim robjValue As Object = Me(Me.dtBIL_006.IncrFairValueColumn)
                SetField(robjValue, value, Me.dtBIL_006.IncrFairValueColumn.ColumnName)
                Me(Me.dtBIL_006.IncrFairValueColumn) = robjValue
            End Set
        End Property

        Public ReadOnly Property IncrFairValue(bolNegative As Boolean) As Int64
            Get
                Dim robjValue As Object = Me(Me.dtBIL_006.IncrFairValueColumn)
                Return GetFieldlong(robjValue, Me.dtBIL_006.IncrFairValueColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Q_CoperturaFlussi() As Int64
            Get
                Dim robjValue As Object = Me(Me.dtBIL_006.Q_CoperturaFlussiColumn)
                Return GetFieldlong(robjValue, Me.dtBIL_006.Q_CoperturaFlussiColumn.ColumnName)
            End Get
            Set
                Dim robjValue As Object = Me(Me.dtBIL_006.Q_CoperturaFlussiColumn)
                SetField(robjValue, value, Me.dtBIL_006.Q_CoperturaFlussiColumn.ColumnName)
                Me(Me.dtBIL_006.Q_CoperturaFlussiColumn) = robjValue
            End Set
        End Property

        Public ReadOnly Property Q_CoperturaFlussi(bolNegative As Boolean) As Int64
            Get
                Dim robjValue As Object = Me(Me.dtBIL_006.Q_CoperturaFlussiColumn)
                Return GetFieldlong(robjValue, Me.dtBIL_006.Q_CoperturaFlussiColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property DecrFairValue() As Int64
            Get
                Dim robjValue As Object = Me(Me.dtBIL_006.DecrFairValueColumn)
                Return GetFieldlong(robjValue, Me.dtBIL_006.DecrFairValueColumn.ColumnName)
            End Get
            Set
                Dim robjValue As Object = Me(Me.dtBIL_006.DecrFairValueColumn)
                SetField(robjValue, value, Me.dtBIL_006.DecrFairValueColumn.ColumnName)
                Me(Me.dtBIL_006.DecrFairValueColumn) = robjValue
            End Set
        End Property

        Public ReadOnly Property DecrFairValue(bolNegative As Boolean) As Int64
            Get
                Dim robjValue As Object = Me(Me.dtBIL_006.DecrFairValueColumn)
                Return GetFieldlong(robjValue, Me.dtBIL_006.DecrFairValueColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' RilascioCE and RilascioAttPass are independent columns. Setting one never touches
        ''' the other, so a release split between them is only as consistent as the values
        ''' written.
        ''' </summary>
        Public Property RilascioCE() As Int64
            Get
                Dim robjValue As Object = Me(Me.dtBIL_006.RilascioCEColumn)
                Return GetFieldlong(robjValue, Me.dtBIL_006.RilascioCEColumn.ColumnName)
            End Get
            Set
                Dim robjValue As Object = Me(Me.dtBIL_006.RilascioCEColumn)
                SetField(robjValue, value, Me.dtBIL_006.RilascioCEColumn.ColumnName)
                Me(Me.dtBIL_006.RilascioCEColumn) = robjValue
            End Set
        End Property

        Public ReadOnly Property RilascioCE(bolNegative As Boolean) As Int64
            Get
                Dim robjValue As Object = Me(Me.dtBIL_006.RilascioCEColumn)
                Return GetFieldlong(robjValue, Me.dtBIL_006.RilascioCEColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property RilascioAttPass() As Int64
            Get
                Dim robjValue As Object = Me(Me.dtBIL_006.RilascioAttPassColumn)
                Return GetFieldlong(robjValue, Me.dtBIL_006.RilascioAttPassColumn.ColumnName)
            End Get
            Set
                Dim robjValue As Object = Me(Me.dtBIL_006.RilascioAttPassColumn)
                SetField(robjValue, value, Me.dtBIL_006.RilascioAttPassColumn.ColumnName)
                Me(Me.dtBIL_006.RilascioAttPassColumn) = robjValue
            End Set
        End Property

        Public ReadOnly Property RilascioAttPass(bolNegative As Boolean) As Int64
            Get
                Dim robjValue As Object = Me(Me.dtBIL_006.RilascioAttPassColumn)
                Return GetFieldlong(robjValue, Me.dtBIL_006.RilascioAttPassColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' EffettoFiscale is stored on bridator own and is not computed from the fair value or
        ''' release amounts above. Changing any of those leaves this column as it was.
        ''' </summary>
        Public Property EffettoFiscale() As Int64
            Get
                Dim robjValue As Object = Me(Me.dtBIL_006.EffettoFiscaleColumn)
                Return GetFieldlong(robjValue, Me.dtBIL_006.EffettoFiscaleColumn.ColumnName)
            End Get
            Set
                Dim robjValue As Object = Me(Me.dtBIL_006.EffettoFiscaleColumn)
                SetField(robjValue, value, Me.dtBIL_006.EffettoFiscaleColumn.ColumnName)
                Me(Me.dtBIL_006.EffettoFiscaleColumn) = robjValue
            End Set
        End Property

        Public ReadOnly Property EffettoFiscale(bolNegative As Boolean) As Int64
            Get
                Dim robjValue As Object = Me(Me.dtBIL_006.EffettoFiscaleColumn)
                Return GetFieldlong(robjValue, Me.dtBIL_006.EffettoFiscaleColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property CommFlussiFin() As String
            Get
                Dim robjValue As Object = Me(Me.dtBIL_006.CommFlussiFinColumn)
                Return GetFieldString(robjValue, Me.dtBIL_006.CommFlussiFinColumn.ColumnName)
            End Get
            Set
                Dim robjValue As Object = Me(Me.dtBIL_006.CommFlussiFinColumn)
                SetField(robjValue, value, Me.dtBIL_006.CommFlussiFinColumn.ColumnName)
                Me(Me.dtBIL_006.CommFlussiFinColumn) = robjValue
            End Set
        End Property

        Public Property CommentoPN() As String
            Get
                Dim robjValue As Object = Me(Me.dtBIL_006.CommentoPNColumn)
                Return GetFieldString(robjValue, Me.dtBIL_006.CommentoPNColumn.ColumnName)
            End Get
            Set
                Dim robjValue As Object = Me(Me.dtBIL_006.CommentoPNColumn)
                SetField(robjValue, value, Me.dtBIL_006.CommentoPNColumn.ColumnName)
                Me(Me.dtBIL_006.CommentoPNColumn) = robjValue
            End Set
        End Property


        Public Property IntroB() As String
            Get
                Dim robjValue As Object = Me(Me.dtBIL_006.IntroBColumn)
                Return GetFieldString(robjValue, Me.dtBIL_006.IntroBColumn.ColumnName)
            End Get
            Set
                Dim robjValue As Object = Me(Me.dtBIL_006.IntroBColumn)
                SetField(robjValue, value, Me.dtBIL_006.IntroBColumn.ColumnName)
                Me(Me.dtBIL_006.IntroBColumn) = robjValue
            End Set
        End Property

        ''' <summary>
        ''' B1 follows the same getter, setter and sign-aware overload pattern. Renaming
        ''' B1Column in the table means updating every reference to it in both B1 properties.
        ''' </summary>
        Public Property B1() As Int64
            Get
                Dim robjValue As Object = Me(Me.dtBIL_006.B1Column)
                Return GetFieldlong(robjValue, Me.dtBIL_006.B1Column.ColumnName)
            End Get
            Set
                Dim robjValue As Object = Me(Me.dtBIL_006.B1Column)
                SetField(robjValue, value, Me.dtBIL_006.B1Column.ColumnName)
                Me(Me.dtBIL_006.B1Column) = robjValue
            End Set
        End Property

        Public ReadOnly Property B1(bolNegative As Boolean) As Int64
            Get
                Dim robjValue As Object = Me(Me.dtBIL_006.B1Column)
                Return GetFieldlong(robjValue, Me.dtBIL_006.B1Column.ColumnName, bolNegative)
            End Get
        End Property


    End Class

End Class

Imports Bridator.Framework.Base.Serv_DefBase
Partial Public Class ds750_011
    Inherits DataSetBase
    Partial Public Class _750_011Row
        Inherits DataRowBase
        ''' <summary>
        ''' Only a read-only form exists for this column, so this row class offers no way to write
        ''' it. The flag is passed through to GetFieldlong unchanged.
        ''' </summary>
        Public ReadOnly Property N14LavAut_Ires(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_011.N14LavAut_IresColumn), dt750_011.N14LavAut_IresColumn.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' Each amount column has a pair: this parameterless property, which reads with the flag
        ''' set to False and also writes, and a read-only overload taking the flag. Both forms read
        ''' the same column, so a change to one must be made to the other.
        ''' </summary>
        Public Property N23() As Long
            Get
                Return GetFieldlong(Me(dt750_011.N23Column), dt750_011.N23Column.ColumnName, False)
            End Get
            Set(value As Long)
                SetField(Me(dt750_011.N23Column), value, dt750_011.N23Column.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Same column as N23(). Only the read is affected by the flag; writes always go through
        ''' the parameterless form.
        ''' </summary>
        Public ReadOnly Property N23(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_011.N23Column), dt750_011.N23Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property N24() As Long
            Get
                Return GetFieldlong(Me(dt750_011.N24Column), dt750_011.N24Column.ColumnName, False)
            End Get
            Set(value As Long)
                SetField(Me(dt750_011.N24Column), value, dt750_011.N24Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property N24(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_011.N24Column), dt750_011.N24Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property N25() As Long
            Get
                Return GetFieldlong(Me(dt750_011.N25Column), dt750_011.N25Column.ColumnName, False)
            End Get
            Set(value As Long)
                SetField(Me(dt750_011.N25Column), value, dt750_011.N25Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property N25(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_011.N25Column), dt750_011.N25Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property N26DiCui30() As Long
            Get
                Return GetFieldlong(Me(dt750_011.N26DiCui30Column), dt750_011.N26DiCui30Column.ColumnName, False)
            End Get
            Set(value As Long)
                SetField(Me(dt750_011.N26DiCui30Column), value, dt750_011.N26DiCui30Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property N26DiCui30(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_011.N26DiCui30Column), dt750_011.N26DiCui30Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property N26DiCui60() As Long
            Get
                Return GetFieldlong(Me(dt750_011.N26DiCui60Column), dt750_011.N26DiCui60Column.ColumnName, False)
            End Get
            Set(value As Long)
                SetField(Me(dt750_011.N26DiCui60Column), value, dt750_011.N26DiCui60Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property N26DiCui60(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_011.N26DiCui60Column), dt750_011.N26DiCui60Column.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' Calc* columns are read with GetFieldShort, which takes no sign flag, so they have no
        ''' overload taking bolNegative.
        ''' </summary>
        Public Property CalcRappAgenzia() As Short
            Get
                Return GetFieldShort(Me(dt750_011.CalcRappAgenziaColumn), dt750_011.CalcRappAgenziaColumn.ColumnName)
            End Get
            Set(value As Short)
                SetField(Me(dt750_011.CalcRappAgenziaColumn), value, dt750_011.CalcRappAgenziaColumn.ColumnName)
            End Set
        End Property
        Public Property CalcRitAgenzia() As Short
            Get
                Return GetFieldShort(Me(dt750_011.CalcRitAgenziaColumn), dt750_011.CalcRitAgenziaColumn.ColumnName)
            End Get
            Set(value As Short)
                SetField(Me(dt750_011.CalcRitAgenziaColumn), value, dt750_011.CalcRitAgenziaColumn.ColumnName)
            End Set
        End Property
        Public Property CalcN16Enasarco() As Short
            Get
                Return GetFieldShort(Me(dt750_011.CalcN16EnasarcoColumn), dt750_011.CalcN16EnasarcoColumn.ColumnName)
            End Get
            Set(value As Short)
                SetField(Me(dt750_011.CalcN16EnasarcoColumn), value, dt750_011.CalcN16EnasarcoColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' SocNoAnag is read and written as text without any check in this class.
        ''' </summary>
        Public Property SocNoAnag() As String
            Get
                Return GetFieldString(Me(dt750_011.SocNoAnagColumn), dt750_011.SocNoAnagColumn.ColumnName)
            End Get
            Set(value As String)
                SetField(Me(dt750_011.SocNoAnagColumn), value, dt750_011.SocNoAnagColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Deduction and detraction totals follow the same pair pattern as the other amounts. They
        ''' are stored as Long, so the caller must round or truncate any fractional value before
        ''' setting it.
        ''' </summary>
        Public Property TotOneriDeduc() As Long
            Get
                Return GetFieldlong(Me(dt750_011.TotOneriDeducColumn), dt750_011.TotOneriDeducColumn.ColumnName, False)
            End Get
            Set(value As Long)
                SetField(Me(dt750_011.TotOneriDeducColumn), value, dt750_011.TotOneriDeducColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property TotOneriDeduc(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_011.TotOneriDeducColumn), dt750_011.TotOneriDeducColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property TotOneriDetr() As Long
            Get
                Return GetFieldlong(Me(dt750_011.TotOneriDetrColumn), dt750_011.TotOneriDetrColumn.ColumnName, False)
            End Get
            Set(value As Long)
                SetField(Me(dt750_011.TotOneriDetrColumn), value, dt750_011.TotOneriDetrColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property TotOneriDetr(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_011.TotOneriDetrColumn), dt750_011.TotOneriDetrColumn.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' Stato is the only column in this row whose setter validates bridator value before writing.
        ''' </summary>
        Public Property Stato() As String
            Get
                Return GetFieldString(Me(dt750_011.StatoColumn), dt750_011.StatoColumn.ColumnName)
            End Get
            Set(value As String)
                ' The check is a substring search of this one literal, not a comparison against
                ' each code in turn. The codes are two characters wide and padded with a leading
                ' space, so a new code must keep that width and the bar separators.
                If "  | 1| 2| 3| 4|11|12|13|14|15|16".Contains(value.ToString) Then
                    SetField(Me(dt750_011.StatoColumn), value, dt750_011.StatoColumn.ColumnName)
                Else
                    ' A rejected value leaves the column as it was and only shows a modal message
                    ' box. The caller gets no exception and no return value, so code that sets
                    ' Stato cannot tell from the call whether the write took place.
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna Stato della tabella 750_011", value.ToString))
                End If

            End Set
        End Property
        ''' <summary>
        ''' IniPer and FinPer are period bounds held as strings. This class does no date parsing,
        ''' format check or ordering check between the two, so any text is accepted.
        ''' </summary>
        Public Property IniPer() As String
            Get
                Return GetFieldString(Me(dt750_011.IniPerColumn), dt750_011.IniPerColumn.ColumnName)
            End Get
            Set(value As String)
                SetField(Me(dt750_011.IniPerColumn), value, dt750_011.IniPerColumn.ColumnName)
            End Set
        End Property
        Public Property FinPer() As String
            Get
                Return GetFieldString(Me(dt750_011.FinPerColumn), dt750_011.FinPerColumn.ColumnName)
            End Get
            Set(value As String)
                SetField(Me(dt750_011.FinPerColumn), value, dt750_011.FinPerColumn.ColumnName)
            End Set
        End Property
        Public Property CalcRedFabb() As Short
            Get
                Return GetFieldShort(Me(dt750_011.CalcRedFabbColumn), dt750_011.CalcRedFabbColumn.ColumnName)
            End Get
            Set(value As Short)
                SetField(Me(dt750_011.CalcRedFabbColumn), value, dt750_011.CalcRedFabbColumn.ColumnName)
            End Set
        End Property
        Public Property CalcRedDom() As Short
            Get
                Return GetFieldShort(Me(dt750_011.CalcRedDomColumn), dt750_011.CalcRedDomColumn.ColumnName)
            End Get
            Set(value As Short)
                SetField(Me(dt750_011.CalcRedDomColumn), value, dt750_011.CalcRedDomColumn.ColumnName)
            End Set
        End Property
        Public Property CalcRedAgr() As Short
            Get
                Return GetFieldShort(Me(dt750_011.CalcRedAgrColumn), dt750_011.CalcRedAgrColumn.ColumnName)
            End Get
            Set(value As Short)
                SetField(Me(dt750_011.CalcRedAgrColumn), value, dt750_011.CalcRedAgrColumn.ColumnName)
            End Set
        End Property
        Public Property EMail() As String
            Get
                Return GetFieldString(Me(dt750_011.EMailColumn), dt750_011.EMailColumn.ColumnName)
            End Get
            Set(value As String)
                SetField(Me(dt750_011.EMailColumn), value, dt750_011.EMailColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' NonInviareMail and MailInviataProsp are stored as strings rather than Boolean. Callers
        ''' must compare them against whatever text the table uses, not treat them as True or False.
        ''' </summary>
        Public Property NonInviareMail() As String
            Get
                Return GetFieldString(Me(dt750_011.NonInviareMailColumn), dt750_011.NonInviareMailColumn.ColumnName)
            End Get
            Set(value As String)
                SetField(Me(dt750_011.NonInviareMailColumn), value, dt750_011.NonInviareMailColumn.ColumnName)
            End Set
        End Property
        Public Property MailInviataProsp() As String
            Get
                Return GetFieldString(Me(dt750_011.MailInviataProspColumn), dt750_011.MailInviataProspColumn.ColumnName)
            End Get
            Set(value As String)
                SetField(Me(dt750_011.MailInviataProspColumn), value, dt750_011.MailInviataProspColumn.ColumnName)
            End Set
        End Property
        Public Property LasProspRipUt() As String
            Get
                Return GetFieldString(Me(dt750_011.LasProspRipUtColumn), dt750_011.LasProspRipUtColumn.ColumnName)
            End Get
            Set(value As String)
                SetField(Me(dt750_011.LasProspRipUtColumn), value, dt750_011.LasProspRipUtColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' LavAut and N14LavAut_Ires are separate columns; setting one does not change the other.
        ''' </summary>
        Public Property LavAut() As Long
            Get
                Return GetFieldlong(Me(dt750_011.LavAutColumn), dt750_011.LavAutColumn.ColumnName, False)
            End Get
            Set(value As Long)
                SetField(Me(dt750_011.LavAutColumn), value, dt750_011.LavAutColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property LavAut(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_011.LavAutColumn), dt750_011.LavAutColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property N17ErogCalam() As Long
            Get
                Return GetFieldlong(Me(dt750_011.N17ErogCalamColumn), dt750_011.N17ErogCalamColumn.ColumnName, False)
            End Get
            Set(value As Long)
                SetField(Me(dt750_011.N17ErogCalamColumn), value, dt750_011.N17ErogCalamColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property N17ErogCalam(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_011.N17ErogCalamColumn), dt750_011.N17ErogCalamColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property N17c28() As Long
            Get
                Return GetFieldlong(Me(dt750_011.N17c28Column), dt750_011.N17c28Column.ColumnName, False)
            End Get
            Set(value As Long)
                SetField(Me(dt750_011.N17c28Column), value, dt750_011.N17c28Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property N17c28(ByVal bolNegative As Boolean) As Long
            Get
                Return GetFieldlong(Me(dt750_011.N17c28Column), dt750_011.N17c28Column.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' The Bis variants are independent columns from their base flags, and each is set on bridator
        ''' own.
        ''' </summary>
        Public Property CalcTerDom() As Short
            Get
                Return GetFieldShort(Me(dt750_011.CalcTerDomColumn), dt750_011.CalcTerDomColumn.ColumnName)
            End Get
            Set(value As Short)
                SetField(Me(dt750_011.CalcTerDomColumn), value, dt750_011.CalcTerDomColumn.ColumnName)
            End Set
        End Property
        Public Property CalcTerDomBis() As Short
            Get
                Return GetFieldShort(Me(dt750_011.CalcTerDomBisColumn), dt750_011.CalcTerDomBisColumn.ColumnName)
            End Get
            Set(value As Short)
                SetField(Me(dt750_011.CalcTerDomBisColumn), value, dt750_011.CalcTerDomBisColumn.ColumnName)
            End Set
        End Property
        Public Property CalcTerAgr() As Short
            Get
                Return GetFieldShort(Me(dt750_011.CalcTerAgrColumn), dt750_011.CalcTerAgrColumn.ColumnName)
            End Get
            Set(value As Short)
                SetField(Me(dt750_011.CalcTerAgrColumn), value, dt750_011.CalcTerAgrColumn.ColumnName)
            End Set
        End Property
        Public Property CalcTerAgrBis() As Short
            Get
                Return GetFieldShort(Me(dt750_011.CalcTerAgrBisColumn), dt750_011.CalcTerAgrBisColumn.ColumnName)
            End Get
            Set(value As Short)
                SetField(Me(dt750_011.CalcTerAgrBisColumn), value, dt750_011.CalcTerAgrBisColumn.ColumnName)
            End Set
        End Property
        Public Property CalcN6ReddPerd() As Short
            Get
                Return GetFieldShort(Me(dt750_011.CalcN6ReddPerdColumn), dt750_011.CalcN6ReddPerdColumn.ColumnName)
            End Get
            Set(value As Short)
                SetField(Me(dt750_011.CalcN6ReddPerdColumn), value, dt750_011.CalcN6ReddPerdColumn.ColumnName)
            End Set
        End Property
    End Class
End Class

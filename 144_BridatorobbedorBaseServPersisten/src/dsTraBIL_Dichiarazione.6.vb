Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class dsTraBIL_Dichiarazione
    Inherits DataSetBase

    Partial Public Class _BIL_001Row
        Inherits DataRowBase

        ''' <summary>
        ''' Filing type, limited to 0 through 5. Among the TipoDich properties, only this setter
        ''' checks the value against a list; the getter does no such check and returns whatever the
        ''' cell holds.
        ''' </summary>
        Public Property TipoDich As Short
            Get
                Dim _field As DataColumn = dtBIL_001.TipoDichColumn
                ' Every getter follows the same shape: read the raw cell, let the Get helper
                ' convert it, then assign _value back to the cell. That assignment goes through
                ' DataRow.Item, so even a read is a write to the column and raises the table's
                ' column-change events. What ends up stored is _value as it stands after the
                ' helper call, so the write-back has to stay after the conversion. On a deleted
                ' row, this first read of Item already throws.
                Dim _value As Object = Me.Item(_field)
                Dim _return As Short = Me.GetFieldShort(_value, dtBIL_001.TipoDichColumn.ColumnName)
                Me.Item(_field) = _value
                Return _return
            End Get
            Set(ByVal value As Short)
                ' Substring test on the pipe-joined list. Only 0 to 5 pass: 3 becomes "3" and is
                ' found; 6 becomes "6" and is absent; 12 becomes "12" and is absent because no two
                ' digits sit next to each other; -1 becomes "-1" and is absent. If a two-digit
                ' entry such as 10 is ever added, the single digits 1 and 0 would also match
                ' through it, whether listed or not.
                If Not "0|1|2|3|4|5".Contains(value.ToString) Then
                    ' A rejected value shows a modal message box, which blocks until it is
                    ' dismissed, and then returns without an exception. The column keeps bridator
                    ' previous value, so a caller can only detect the rejection by reading
                    ' TipoDich back. The text is in Italian and names the column and the table.
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna TipoDich della tabella BIL_001", value.ToString))
                Else
                    ' The row is touched only after the value has passed the check, so a rejected
                    ' value never reaches the cell.
                    Dim _field As DataColumn = dtBIL_001.TipoDichColumn
                    Dim _value As Object = Me.Item(_field)
                    ' Same read, convert, write-back shape as the getter. SetField receives the
                    ' current cell contents and the new value, and the cell is then set to _value
                    ' as it stands after the call.
                    Me.SetField(_value, value, dtBIL_001.TipoDichColumn.ColumnName)
                    Me.Item(_field) = _value
                End If
            End Set
        End Property

        ''' <summary>
        ''' Accepts any Short. There is no list check here, unlike TipoDich.
        ''' </summary>
        Public Property TipoDichIrap As Short
            Get
                Dim _field As DataColumn = dtBIL_001.TipoDichIrapColumn
                Dim _value As Object = Me.Item(_field)
                Dim _return As Short = Me.GetFieldShort(_value, dtBIL_001.TipoDichIrapColumn.ColumnName)
                Me.Item(_field) = _value
                Return _return
            End Get
            Set(ByVal value As Short)
                Dim _field As DataColumn = dtBIL_001.TipoDichIrapColumn
                Dim _value As Object = Me.Item(_field)
                Me.SetField(_value, value, dtBIL_001.TipoDichIrapColumn.ColumnName)
                Me.Item(_field) = _value
            End Set
        End Property

        ''' <summary>
        ''' Same Short pattern as TipoDichIrap, with no range check.
        ''' </summary>
        Public Property TipoDichCNM As Short
            Get
                Dim _field As DataColumn = dtBIL_001.TipoDichCNMColumn
                Dim _value As Object = Me.Item(_field)
                Dim _return As Short = Me.GetFieldShort(_value, dtBIL_001.TipoDichCNMColumn.ColumnName)
                Me.Item(_field) = _value
                Return _return
            End Get
            Set(ByVal value As Short)
                Dim _field As DataColumn = dtBIL_001.TipoDichCNMColumn
                Dim _value As Object = Me.Item(_field)
                Me.SetField(_value, value, dtBIL_001.TipoDichCNMColumn.ColumnName)
                Me.Item(_field) = _value
            End Set
        End Property

        ''' <summary>
        ''' Same Short pattern as TipoDichIrap, with no range check.
        ''' </summary>
        Public Property TipoDichSemp770 As Short
            Get
                Dim _field As DataColumn = dtBIL_001.TipoDichSemp770Column
                Dim _value As Object = Me.Item(_field)
                Dim _return As Short = Me.GetFieldShort(_value, dtBIL_001.TipoDichSemp770Column.ColumnName)
                Me.Item(_field) = _value
                Return _return
            End Get
            Set(ByVal value As Short)
                Dim _field As DataColumn = dtBIL_001.TipoDichSemp770Column
                Dim _value As Object = Me.Item(_field)
                Me.SetField(_value, value, dtBIL_001.TipoDichSemp770Column.ColumnName)
                Me.Item(_field) = _value
            End Set
        End Property

        ''' <summary>
        ''' String columns use GetFieldString. The returned string comes from the helper rather than
        ''' a direct cast of the cell, so a DBNull cell is left for the helper to handle.
        ''' </summary>
        Public Property CorrIntParz770 As String
            Get
                Dim _field As DataColumn = dtBIL_001.CorrIntParz770Column
                Dim _value As Object = Me.Item(_field)
                Dim _return As String = Me.GetFieldString(_value, dtBIL_001.CorrIntParz770Column.ColumnName)
                Me.Item(_field) = _value
                Return _return
            End Get
            Set(ByVal value As String)
                Dim _field As DataColumn = dtBIL_001.CorrIntParz770Column
                Dim _value As Object = Me.Item(_field)
                Me.SetField(_value, value, dtBIL_001.CorrIntParz770Column.ColumnName)
                Me.Item(_field) = _value
            End Set
        End Property

        Public Property ImpDal As String
            Get
                Dim _field As DataColumn = dtBIL_001.ImpDalColumn
                Dim _value As Object = Me.Item(_field)
                Dim _return As String = Me.GetFieldString(_value, dtBIL_001.ImpDalColumn.ColumnName)
                Me.Item(_field) = _value
                Return _return
            End Get
            Set(ByVal value As String)
                Dim _field As DataColumn = dtBIL_001.ImpDalColumn
                Dim _value As Object = Me.Item(_field)
                Me.SetField(_value, value, dtBIL_001.ImpDalColumn.ColumnName)
                Me.Item(_field) = _value
            End Set
        End Property

        Public Property ImpAl As String
            Get
                Dim _field As DataColumn = dtBIL_001.ImpAlColumn
                Dim _value As Object = Me.Item(_field)
                Dim _return As String = Me.GetFieldString(_value, dtBIL_001.ImpAlColumn.ColumnName)
                Me.Item(_field) = _value
                Return _return
            End Get
            Set(ByVal value As String)
                Dim _field As DataColumn = dtBIL_001.ImpAlColumn
                Dim _value As Object = Me.Item(_field)
                Me.SetField(_value, value, dtBIL_001.ImpAlColumn.ColumnName)
                Me.Item(_field) = _value
            End Set
        End Property

        Public Property Simulazione As String
            Get
                Dim _field As DataColumn = dtBIL_001.SimulazioneColumn
                Dim _value As Object = Me.Item(_field)
                Dim _return As String = Me.GetFieldString(_value, dtBIL_001.SimulazioneColumn.ColumnName)
                Me.Item(_field) = _value
                Return _return
            End Get
            Set(ByVal value As String)
                Dim _field As DataColumn = dtBIL_001.SimulazioneColumn
                Dim _value As Object = Me.Item(_field)
                Me.SetField(_value, value, dtBIL_001.SimulazioneColumn.ColumnName)
                Me.Item(_field) = _value
            End Set
        End Property

        ''' <summary>
        ''' The Prg properties share the unchecked Short pattern, so any Short, including zero or a
        ''' negative, is passed on to SetField.
        ''' </summary>
        Public Property PrgTipoDichCNM As Short
            Get
                Dim _field As DataColumn = dtBIL_001.PrgTipoDichCNMColumn
                Dim _value As Object = Me.Item(_field)
                Dim _return As Short = Me.GetFieldShort(_value, dtBIL_001.PrgTipoDichCNMColumn.ColumnName)
                Me.Item(_field) = _value
                Return _return
            End Get
            Set(ByVal value As Short)
                Dim _field As DataColumn = dtBIL_001.PrgTipoDichCNMColumn
                Dim _value As Object = Me.Item(_field)
                Me.SetField(_value, value, dtBIL_001.PrgTipoDichCNMColumn.ColumnName)
                Me.Item(_field) = _value
            End Set
        End Property

        Public Property PrgTipoDichIrap As Short
            Get
                Dim _field As DataColumn = dtBIL_001.PrgTipoDichIrapColumn
                Dim _value As Object = Me.Item(_field)
                Dim _return As Short = Me.GetFieldShort(_value, dtBIL_001.PrgTipoDichIrapColumn.ColumnName)
                Me.Item(_field) = _value
                Return _return
            End Get
            Set(ByVal value As Short)
                Dim _field As DataColumn = dtBIL_001.PrgTipoDichIrapColumn
                Dim _value As Object = Me.Item(_field)
                Me.SetField(_value, value, dtBIL_001.PrgTipoDichIrapColumn.ColumnName)
                Me.Item(_field) = _value
            End Set
        End Property

        Public Property PrgTipoDichRed As Short
            Get
                Dim _field As DataColumn = dtBIL_001.PrgTipoDichRedColumn
                Dim _value As Object = Me.Item(_field)
                Dim _return As Short = Me.GetFieldShort(_value, dtBIL_001.PrgTipoDichRedColumn.ColumnName)
                Me.Item(_field) = _value
                Return _return
            End Get
            Set(ByVal value As Short)
                Dim _field As DataColumn = dtBIL_001.PrgTipoDichRedColumn
                Dim _value As Object = Me.Item(_field)
                Me.SetField(_value, value, dtBIL_001.PrgTipoDichRedColumn.ColumnName)
                Me.Item(_field) = _value
            End Set
        End Property

        ''' <summary>
        ''' Held as String. This property does no date or format check of bridator own; any text reaching
        ''' SetField is what gets stored.
        ''' </summary>
        Public Property DatVarOmn As String
            Get
                Dim _field As DataColumn = dtBIL_001.DatVarOmnColumn
                Dim _value As Object = Me.Item(_field)
                Dim _return As String = Me.GetFieldString(_value, dtBIL_001.DatVarOmnColumn.ColumnName)
                Me.Item(_field) = _value
                Return _return
            End Get
            Set(ByVal value As String)
                Dim _field As DataColumn = dtBIL_001.DatVarOmnColumn
                Dim _value As Object = Me.Item(_field)
                Me.SetField(_value, value, dtBIL_001.DatVarOmnColumn.ColumnName)
                Me.Item(_field) = _value
            End Set
        End Property

        ''' <summary>
        ''' Held as String with no format check of bridator own, like DatVarOmn.
        ''' </summary>
        Public Property OraVarOmn As String
            Get
                Dim _field As DataColumn = dtBIL_001.OraVarOmnColumn
                Dim _value As Object = Me.Item(_field)
                Dim _return As String = Me.GetFieldString(_value, dtBIL_001.OraVarOmnColumn.ColumnName)
                Me.Item(_field) = _value
                Return _return
            End Get
            Set(ByVal value As String)
                Dim _field As DataColumn = dtBIL_001.OraVarOmnColumn
                Dim _value As Object = Me.Item(_field)
                Me.SetField(_value, value, dtBIL_001.OraVarOmnColumn.ColumnName)
                Me.Item(_field) = _value
            End Set
        End Property

        Public Property CodAnag As String
            Get
                Dim _field As DataColumn = dtBIL_001.CodAnagColumn
                Dim _value As Object = Me.Item(_field)
                Dim _return As String = Me.GetFieldString(_value, dtBIL_001.CodAnagColumn.ColumnName)
                Me.Item(_field) = _value
                Return _return
            End Get
            Set(ByVal value As String)
                Dim _field As DataColumn = dtBIL_001.CodAnagColumn
                Dim _value As Object = Me.Item(_field)
                Me.SetField(_value, value, dtBIL_001.CodAnagColumn.ColumnName)
                Me.Item(_field) = _value
            End Set
        End Property

        Public Property NoGestAnag As String
            Get
                Dim _field As DataColumn = dtBIL_001.NoGestAnagColumn
                Dim _value As Object = Me.Item(_field)
                Dim _return As String = Me.GetFieldString(_value, dtBIL_001.NoGestAnagColumn.ColumnName)
                Me.Item(_field) = _value
                Return _return
            End Get
            Set(ByVal value As String)
                Dim _field As DataColumn = dtBIL_001.NoGestAnagColumn
                Dim _value As Object = Me.Item(_field)
                Me.SetField(_value, value, dtBIL_001.NoGestAnagColumn.ColumnName)
                Me.Item(_field) = _value
            End Set
        End Property

        Public Property CodComLeg As String
            Get
                Dim _field As DataColumn = dtBIL_001.CodComLegColumn
                Dim _value As Object = Me.Item(_field)
                Dim _return As String = Me.GetFieldString(_value, dtBIL_001.CodComLegColumn.ColumnName)
                Me.Item(_field) = _value
                Return _return
            End Get
            Set(ByVal value As String)
                Dim _field As DataColumn = dtBIL_001.CodComLegColumn
                Dim _value As Object = Me.Item(_field)
                Me.SetField(_value, value, dtBIL_001.CodComLegColumn.ColumnName)
                Me.Item(_field) = _value
            End Set
        End Property

        Public Property ComLeg As String
            Get
                Dim _field As DataColumn = dtBIL_001.ComLegColumn
                Dim _value As Object = Me.Item(_field)
                Dim _return As String = Me.GetFieldString(_value, dtBIL_001.ComLegColumn.ColumnName)
                Me.Item(_field) = _value
                Return _return
            End Get
            Set(ByVal value As String)
                Dim _field As DataColumn = dtBIL_001.ComLegColumn
                Dim _value As Object = Me.Item(_field)
                Me.SetField(_value, value, dtBIL_001.ComLegColumn.ColumnName)
                Me.Item(_field) = _value
            End Set
        End Property

        Public Property ProLeg As String
            Get
                Dim _field As DataColumn = dtBIL_001.ProLegColumn
                Dim _value As Object = Me.Item(_field)
                Dim _return As String = Me.GetFieldString(_value, dtBIL_001.ProLegColumn.ColumnName)
                Me.Item(_field) = _value
                Return _return
            End Get
            Set(ByVal value As String)
                Dim _field As DataColumn = dtBIL_001.ProLegColumn
                Dim _value As Object = Me.Item(_field)
                Me.SetField(_value, value, dtBIL_001.ProLegColumn.ColumnName)
                Me.Item(_field) = _value
            End Set
        End Property

        Public Property IndLeg As String
            Get
                Dim _field As DataColumn = dtBIL_001.IndLegColumn
                Dim _value As Object = Me.Item(_field)
                Dim _return As String = Me.GetFieldString(_value, dtBIL_001.IndLegColumn.ColumnName)
                Me.Item(_field) = _value
                Return _return
            End Get
            Set(ByVal value As String)
                Dim _field As DataColumn = dtBIL_001.IndLegColumn
                Dim _value As Object = Me.Item(_field)
                Me.SetField(_value, value, dtBIL_001.IndLegColumn.ColumnName)
                Me.Item(_field) = _value
            End Set
        End Property

        Public Property CapLeg As String
            Get
                Dim _field As DataColumn = dtBIL_001.CapLegColumn
                Dim _value As Object = Me.Item(_field)
                Dim _return As String = Me.GetFieldString(_value, dtBIL_001.CapLegColumn.ColumnName)
                Me.Item(_field) = _value
                Return _return
            End Get
            Set(ByVal value As String)
                Dim _field As DataColumn = dtBIL_001.CapLegColumn
                Dim _value As Object = Me.Item(_field)
                Me.SetField(_value, value, dtBIL_001.CapLegColumn.ColumnName)
                Me.Item(_field) = _value
            End Set
        End Property

        Public Property PreTel As String
            Get
                Dim _field As DataColumn = dtBIL_001.PreTelColumn
                Dim _value As Object = Me.Item(_field)
                Dim _return As String = Me.GetFieldString(_value, dtBIL_001.PreTelColumn.ColumnName)
                Me.Item(_field) = _value
                Return _return
            End Get
            Set(ByVal value As String)
                Dim _field As DataColumn = dtBIL_001.PreTelColumn
                Dim _value As Object = Me.Item(_field)
                Me.SetField(_value, value, dtBIL_001.PreTelColumn.ColumnName)
                Me.Item(_field) = _value
            End Set
        End Property

        Public Property NumTel As String
            Get
                Dim _field As DataColumn = dtBIL_001.NumTelColumn
                Dim _value As Object = Me.Item(_field)
                Dim _return As String = Me.GetFieldString(_value, dtBIL_001.NumTelColumn.ColumnName)
                Me.Item(_field) = _value
                Return _return
            End Get
            Set(ByVal value As String)
                Dim _field As DataColumn = dtBIL_001.NumTelColumn
                Dim _value As Object = Me.Item(_field)
                Me.SetField(_value, value, dtBIL_001.NumTelColumn.ColumnName)
                Me.Item(_field) = _value
            End Set
        End Property

        Public Property CodPro1 As String
            Get
                Dim _field As DataColumn = dtBIL_001.CodPro1Column
                Dim _value As Object = Me.Item(_field)
                Dim _return As String = Me.GetFieldString(_value, dtBIL_001.CodPro1Column.ColumnName)
                Me.Item(_field) = _value
                Return _return
            End Get
            Set(ByVal value As String)
                Dim _field As DataColumn = dtBIL_001.CodPro1Column
                Dim _value As Object = Me.Item(_field)
                Me.SetField(_value, value, dtBIL_001.CodPro1Column.ColumnName)
                Me.Item(_field) = _value
            End Set
        End Property

        Public Property DesPro1 As String
            Get
                Dim _field As DataColumn = dtBIL_001.DesPro1Column
                Dim _value As Object = Me.Item(_field)
                Dim _return As String = Me.GetFieldString(_value, dtBIL_001.DesPro1Column.ColumnName)
                Me.Item(_field) = _value
                Return _return
            End Get
            Set(ByVal value As String)
                Dim _field As DataColumn = dtBIL_001.DesPro1Column
                Dim _value As Object = Me.Item(_field)
                Me.SetField(_value, value, dtBIL_001.DesPro1Column.ColumnName)
                Me.Item(_field) = _value
            End Set
        End Property

        Public Property NumRea1 As String
            Get
                Dim _field As DataColumn = dtBIL_001.NumRea1Column
                Dim _value As Object = Me.Item(_field)
                Dim _return As String = Me.GetFieldString(_value, dtBIL_001.NumRea1Column.ColumnName)
                Me.Item(_field) = _value
                Return _return
            End Get
            Set(ByVal value As String)
                Dim _field As DataColumn = dtBIL_001.NumRea1Column
                Dim _value As Object = Me.Item(_field)
                Me.SetField(_value, value, dtBIL_001.NumRea1Column.ColumnName)
                Me.Item(_field) = _value
            End Set
        End Property

        ''' <summary>
        ''' The parameterless getter always passes False as bolNegative. To pass True, use the
        ''' read-only overload below.
        ''' </summary>
        Public Property CapSocEuro As Decimal
            Get
                Dim _field As DataColumn = dtBIL_001.CapSocEuroColumn
                Dim _value As Object = Me.Item(_field)
                ' Decimal columns go through GetFieldDec, which, unlike the Short and String
                ' helpers, takes a third Boolean argument.
                Dim _return As Decimal = Me.GetFieldDec(_value, dtBIL_001.CapSocEuroColumn.ColumnName, False)
                Me.Item(_field) = _value
                Return _return
            End Get
            Set(ByVal value As Decimal)
                Dim _field As DataColumn = dtBIL_001.CapSocEuroColumn
                Dim _value As Object = Me.Item(_field)
                Me.SetField(_value, value, dtBIL_001.CapSocEuroColumn.ColumnName)
                Me.Item(_field) = _value
            End Set
        End Property

        ''' <summary>
        ''' Read-only overload that forwards bolNegative to GetFieldDec; the parameterless form is
        ''' this call with False. There is no setter taking the flag, so writes go through the
        ''' parameterless property.
        ''' </summary>
        Public ReadOnly Property CapSocEuro(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim _field As DataColumn = dtBIL_001.CapSocEuroColumn
                Dim _value As Object = Me.Item(_field)
                Dim _return As Decimal = Me.GetFieldDec(_value, dtBIL_001.CapSocEuroColumn.ColumnName, bolNegative)
                ' The write-back happens here too, so calling the overload is also a write to the
                ' column.
                Me.Item(_field) = _value
                Return _return
            End Get
        End Property

        ''' <summary>
        ''' Same Decimal pattern as CapSocEuro: the parameterless getter passes False to
        ''' GetFieldDec.
        ''' </summary>
        Public Property NumAzioni As Decimal
            Get
                Dim _field As DataColumn = dtBIL_001.NumAzioniColumn
                Dim _value As Object = Me.Item(_field)
                Dim _return As Decimal = Me.GetFieldDec(_value, dtBIL_001.NumAzioniColumn.ColumnName, False)
                Me.Item(_field) = _value
                Return _return
            End Get
            Set(ByVal value As Decimal)
                Dim _field As DataColumn = dtBIL_001.NumAzioniColumn
                Dim _value As Object = Me.Item(_field)
                Me.SetField(_value, value, dtBIL_001.NumAzioniColumn.ColumnName)
                Me.Item(_field) = _value
            End Set
        End Property

        ''' <summary>
        ''' Overload of NumAzioni that lets the caller choose bolNegative. Values are written only
        ''' through the parameterless property.
        ''' </summary>
        Public ReadOnly Property NumAzioni(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim _field As DataColumn = dtBIL_001.NumAzioniColumn
                Dim _value As Object = Me.Item(_field)
                Dim _return As Decimal = Me.GetFieldDec(_value, dtBIL_001.NumAzioniColumn.ColumnName, bolNegative)
                Me.Item(_field) = _value
                Return _return
            End Get
        End Property

        Public Property SotCapitale As String
            Get
                Dim _field As DataColumn = dtBIL_001.SotCapitaleColumn
                Dim _value As Object = Me.Item(_field)
                Dim _return As String = Me.GetFieldString(_value, dtBIL_001.SotCapitaleColumn.ColumnName)
                Me.Item(_field) = _value
                Return _return
            End Get
            Set(ByVal value As String)
                Dim _field As DataColumn = dtBIL_001.SotCapitaleColumn
                Dim _value As Object = Me.Item(_field)
                Me.SetField(_value, value, dtBIL_001.SotCapitaleColumn.ColumnName)
                Me.Item(_field) = _value
            End Set
        End Property

        ''' <summary>
        ''' Same Decimal pattern as CapSocEuro, with False passed as bolNegative.
        ''' </summary>
        Public Property CapVersEuro As Decimal
            Get
                Dim _field As DataColumn = dtBIL_001.CapVersEuroColumn
                Dim _value As Object = Me.Item(_field)
                Dim _return As Decimal = Me.GetFieldDec(_value, dtBIL_001.CapVersEuroColumn.ColumnName, False)
                Me.Item(_field) = _value
                Return _return
            End Get
            Set(ByVal value As Decimal)
                Dim _field As DataColumn = dtBIL_001.CapVersEuroColumn
                Dim _value As Object = Me.Item(_field)
                Me.SetField(_value, value, dtBIL_001.CapVersEuroColumn.ColumnName)
                Me.Item(_field) = _value
            End Set
        End Property

        ''' <summary>
        ''' Overload of CapVersEuro that lets the caller choose bolNegative. Values are written only
        ''' through the parameterless property.
        ''' </summary>
        Public ReadOnly Property CapVersEuro(ByVal bolNegative As Boolean) As Decimal
            Get
                Dim _field As DataColumn = dtBIL_001.CapVersEuroColumn
                Dim _value As Object = Me.Item(_field)
                Dim _return As Decimal = Me.GetFieldDec(_value, dtBIL_001.CapVersEuroColumn.ColumnName, bolNegative)
                Me.Item(_field) = _value
                Return _return
            End Get
        End Property

        ''' <summary>
        ''' The remaining string properties follow the GetFieldString and SetField pattern without
        ''' any value check of their own.
        ''' </summary>
        Public Property ComCamCom As String
            Get
                Dim _field As DataColumn = dtBIL_001.ComCamComColumn
                Dim _value As Object = Me.Item(_field)
                Dim _return As String = Me.GetFieldString(_value, dtBIL_001.ComCamComColumn.ColumnName)
                Me.Item(_field) = _value
                Return _return
            End Get
            Set(ByVal value As String)
                Dim _field As DataColumn = dtBIL_001.ComCamComColumn
                Dim _value As Object = Me.Item(_field)
                Me.SetField(_value, value, dtBIL_001.ComCamComColumn.ColumnName)
                Me.Item(_field) = _value
            End Set
        End Property

        Public Property NomeTrib As String
            Get
                Dim _field As DataColumn = dtBIL_001.NomeTribColumn
                Dim _value As Object = Me.Item(_field)
                Dim _return As String = Me.GetFieldString(_value, dtBIL_001.NomeTribColumn.ColumnName)
                Me.Item(_field) = _value
                Return _return
            End Get
            Set(ByVal value As String)
                Dim _field As DataColumn = dtBIL_001.NomeTribColumn
                Dim _value As Object = Me.Item(_field)
                Me.SetField(_value, value, dtBIL_001.NomeTribColumn.ColumnName)
                Me.Item(_field) = _value
            End Set
        End Property

        Public Property QuotaBorsa As String
            Get
                Dim _field As DataColumn = dtBIL_001.QuotaBorsaColumn
                Dim _value As Object = Me.Item(_field)
                Dim _return As String = Me.GetFieldString(_value, dtBIL_001.QuotaBorsaColumn.ColumnName)
                Me.Item(_field) = _value
                Return _return
            End Get
            Set(ByVal value As String)
                Dim _field As DataColumn = dtBIL_001.QuotaBorsaColumn
                Dim _value As Object = Me.Item(_field)
                Me.SetField(_value, value, dtBIL_001.QuotaBorsaColumn.ColumnName)
                Me.Item(_field) = _value
            End Set
        End Property

        Public Property AlboCooperativo As String
            Get
                Dim _field As DataColumn = dtBIL_001.AlboCooperativoColumn
                Dim _value As Object = Me.Item(_field)
                Dim _return As String = Me.GetFieldString(_value, dtBIL_001.AlboCooperativoColumn.ColumnName)
                Me.Item(_field) = _value
                Return _return
            End Get
            Set(ByVal value As String)
                Dim _field As DataColumn = dtBIL_001.AlboCooperativoColumn
                Dim _value As Object = Me.Item(_field)
                Me.SetField(_value, value, dtBIL_001.AlboCooperativoColumn.ColumnName)
                Me.Item(_field) = _value
            End Set
        End Property

        Public Property SocDir As String
            Get
                Dim _field As DataColumn = dtBIL_001.SocDirColumn
                Dim _value As Object = Me.Item(_field)
                Dim _return As String = Me.GetFieldString(_value, dtBIL_001.SocDirColumn.ColumnName)
                Me.Item(_field) = _value
                Return _return
            End Get
            Set(ByVal value As String)
                Dim _field As DataColumn = dtBIL_001.SocDirColumn
                Dim _value As Object = Me.Item(_field)
                Me.SetField(_value, value, dtBIL_001.SocDirColumn.ColumnName)
                Me.Item(_field) = _value
            End Set
        End Property

    End Class

End Class

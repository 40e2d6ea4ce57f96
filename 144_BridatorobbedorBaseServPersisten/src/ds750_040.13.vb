Partial Public Class ds750_040
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Partial Public Class _750_040Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase

        ''' <summary>
        ''' Amount columns come in pairs: this read-write property and a read-only overload with the
        ''' same name that takes bolNegative.
        ''' </summary>
        Public Property AltRegTotImpo() As Long
            Get
                ' The plain getter is the same read as the overload below with bolNegative fixed
                ' to False, so both forms stay consistent only while they call GetFieldlong the
                ' same way.
                Return Me.GetFieldlong(Me.Item(dt750_040.AltRegTotImpoColumn), dt750_040.AltRegTotImpoColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me.Item(dt750_040.AltRegTotImpoColumn), value, dt750_040.AltRegTotImpoColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' Callers that need sign handling pass bolNegative here; this form has no setter, so
        ''' writes always go through the parameterless property.
        ''' </summary>
        ReadOnly Property AltRegTotImpo(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(dt750_040.AltRegTotImpoColumn), dt750_040.AltRegTotImpoColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property AltRegAccoRid() As Long
            Get
                Return Me.GetFieldlong(Me.Item(dt750_040.AltRegAccoRidColumn), dt750_040.AltRegAccoRidColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me.Item(dt750_040.AltRegAccoRidColumn), value, dt750_040.AltRegAccoRidColumn.ColumnName)
            End Set
        End Property

        ReadOnly Property AltRegAccoRid(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(dt750_040.AltRegAccoRidColumn), dt750_040.AltRegAccoRidColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' The text option fields are written as given, with no check against a list of allowed
        ''' values, unlike the coded Short fields below.
        ''' </summary>
        Public Property IS33Opzione() As String
            Get
                Return Me.GetFieldString(Me.Item(dt750_040.IS33OpzioneColumn), dt750_040.IS33OpzioneColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me.Item(dt750_040.IS33OpzioneColumn), value, dt750_040.IS33OpzioneColumn.ColumnName)
            End Set
        End Property
        Public Property IS33Revoca() As String
            Get
                Return Me.GetFieldString(Me.Item(dt750_040.IS33RevocaColumn), dt750_040.IS33RevocaColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me.Item(dt750_040.IS33RevocaColumn), value, dt750_040.IS33RevocaColumn.ColumnName)
            End Set
        End Property
        Public Property OpzIrapBil() As String
            Get
                Return Me.GetFieldString(Me.Item(dt750_040.OpzIrapBilColumn), dt750_040.OpzIrapBilColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me.Item(dt750_040.OpzIrapBilColumn), value, dt750_040.OpzIrapBilColumn.ColumnName)
            End Set
        End Property
        Public Property FlagOpzArt5bis() As String
            Get
                Return Me.GetFieldString(Me.Item(dt750_040.FlagOpzArt5bisColumn), dt750_040.FlagOpzArt5bisColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me.Item(dt750_040.FlagOpzArt5bisColumn), value, dt750_040.FlagOpzArt5bisColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Coded option fields are Short, and their setters check the value against the codes their
        ''' combo box offers before storing it.
        ''' </summary>
        Public Property FlagIS35() As Short
            Get
                Return Me.GetFieldShort(Me.Item(dt750_040.FlagIS35Column), dt750_040.FlagIS35Column.ColumnName)
            End Get
            Set(ByVal value As Short)
                ' This is a substring test on a pipe-separated list. It works as a membership
                ' check because a Short never prints a pipe, so only a single listed digit can
                ' match: 1 gives "1" and is found, while 10 gives "10" and -1 gives "-1" and
                ' neither is found.
                If Not "0|1".Contains(value.ToString()) Then
                    ' A rejected value only raises a modal message box. The setter then returns
                    ' normally without an exception, and the column keeps bridator previous value, so
                    ' the caller cannot tell from the call that the write was refused.
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna FlagIS35 della tabella 750_040", _
                     value.ToString()))
                Else
                    ' SetField is reached only for an accepted code, so the column never takes a
                    ' value outside the list through this property.
                    Me.SetField(Me.Item(dt750_040.FlagIS35Column), value, dt750_040.FlagIS35Column.ColumnName)
                End If
            End Set
        End Property
        ''' <summary>
        ''' The section fields 1 to 5 share one rule: codes 0 to 5 are accepted, and the message
        ''' names the specific column so the user can see which field was refused.
        ''' </summary>
        Public Property IS35Sez1() As Short
            Get
                Return Me.GetFieldShort(Me.Item(dt750_040.IS35Sez1Column), dt750_040.IS35Sez1Column.ColumnName)
            End Get
            Set(ByVal value As Short)
                ' This is the same substring membership test as in FlagIS35. A value such as 6 or
                ' 12 is not found and shows the message; only single digits 0 to 5 are stored.
                If Not "0|1|2|3|4|5".Contains(value.ToString()) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna IS35Sez1 della tabella 750_040", _
                     value.ToString()))
                Else
                    Me.SetField(Me.Item(dt750_040.IS35Sez1Column), value, dt750_040.IS35Sez1Column.ColumnName)
                End If
            End Set
        End Property
        ''' <summary>
        ''' Each section code is paired with the Sez field of the same number, but it is stored
        ''' without any check on the text or on bridator section.
        ''' </summary>
        Public Property IS35Cod1() As String
            Get
                Return Me.GetFieldString(Me.Item(dt750_040.IS35Cod1Column), dt750_040.IS35Cod1Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me.Item(dt750_040.IS35Cod1Column), value, dt750_040.IS35Cod1Column.ColumnName)
            End Set
        End Property
        Public Property IS35Sez2() As Short
            Get
                Return Me.GetFieldShort(Me.Item(dt750_040.IS35Sez2Column), dt750_040.IS35Sez2Column.ColumnName)
            End Get
            Set(ByVal value As Short)
                ' This applies the same 0 to 5 check; on a refused value, IS35Sez2 keeps bridator
                ' previous value.
                If Not "0|1|2|3|4|5".Contains(value.ToString()) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna IS35Sez2 della tabella 750_040", _
                     value.ToString()))
                Else
                    Me.SetField(Me.Item(dt750_040.IS35Sez2Column), value, dt750_040.IS35Sez2Column.ColumnName)
                End If
            End Set
        End Property
        Public Property IS35Cod2() As String
            Get
                Return Me.GetFieldString(Me.Item(dt750_040.IS35Cod2Column), dt750_040.IS35Cod2Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me.Item(dt750_040.IS35Cod2Column), value, dt750_040.IS35Cod2Column.ColumnName)
            End Set
        End Property
        Public Property IS35Sez3() As Short
            Get
                Return Me.GetFieldShort(Me.Item(dt750_040.IS35Sez3Column), dt750_040.IS35Sez3Column.ColumnName)
            End Get
            Set(ByVal value As Short)
                ' This applies the same 0 to 5 check; on a refused value, IS35Sez3 keeps bridator
                ' previous value.
                If Not "0|1|2|3|4|5".Contains(value.ToString()) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna IS35Sez3 della tabella 750_040", _
                     value.ToString()))
                Else
                    Me.SetField(Me.Item(dt750_040.IS35Sez3Column), value, dt750_040.IS35Sez3Column.ColumnName)
                End If
            End Set
        End Property
        Public Property IS35Cod3() As String
            Get
                Return Me.GetFieldString(Me.Item(dt750_040.IS35Cod3Column), dt750_040.IS35Cod3Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me.Item(dt750_040.IS35Cod3Column), value, dt750_040.IS35Cod3Column.ColumnName)
            End Set
        End Property
        Public Property IS35Sez4() As Short
            Get
                Return Me.GetFieldShort(Me.Item(dt750_040.IS35Sez4Column), dt750_040.IS35Sez4Column.ColumnName)
            End Get
            Set(ByVal value As Short)
                ' This applies the same 0 to 5 check; on a refused value, IS35Sez4 keeps bridator
                ' previous value.
                If Not "0|1|2|3|4|5".Contains(value.ToString()) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna IS35Sez4 della tabella 750_040", _
                     value.ToString()))
                Else
                    Me.SetField(Me.Item(dt750_040.IS35Sez4Column), value, dt750_040.IS35Sez4Column.ColumnName)
                End If
            End Set
        End Property
        Public Property IS35Cod4() As String
            Get
                Return Me.GetFieldString(Me.Item(dt750_040.IS35Cod4Column), dt750_040.IS35Cod4Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me.Item(dt750_040.IS35Cod4Column), value, dt750_040.IS35Cod4Column.ColumnName)
            End Set
        End Property
        Public Property IS35Sez5() As Short
            Get
                Return Me.GetFieldShort(Me.Item(dt750_040.IS35Sez5Column), dt750_040.IS35Sez5Column.ColumnName)
            End Get
            Set(ByVal value As Short)
                ' This applies the same 0 to 5 check; on a refused value, IS35Sez5 keeps bridator
                ' previous value.
                If Not "0|1|2|3|4|5".Contains(value.ToString()) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna IS35Sez5 della tabella 750_040", _
                     value.ToString()))
                Else
                    Me.SetField(Me.Item(dt750_040.IS35Sez5Column), value, dt750_040.IS35Sez5Column.ColumnName)
                End If
            End Set
        End Property
        Public Property IS35Cod5() As String
            Get
                Return Me.GetFieldString(Me.Item(dt750_040.IS35Cod5Column), dt750_040.IS35Cod5Column.ColumnName)
            End Get
            Set(ByVal value As String)
                Me.SetField(Me.Item(dt750_040.IS35Cod5Column), value, dt750_040.IS35Cod5Column.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' From here on, the amount columns follow the same pattern as AltRegTotImpo: an unchecked
        ''' Long setter, and a getter that passes bolNegative False unless the overload is used.
        ''' </summary>
        Public Property IS38Tot() As Long
            Get
                Return Me.GetFieldlong(Me.Item(dt750_040.IS38TotColumn), dt750_040.IS38TotColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me.Item(dt750_040.IS38TotColumn), value, dt750_040.IS38TotColumn.ColumnName)
            End Set
        End Property

        ReadOnly Property IS38Tot(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(dt750_040.IS38TotColumn), dt750_040.IS38TotColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property QuotaGeieIS() As Long
            Get
                Return Me.GetFieldlong(Me.Item(dt750_040.QuotaGeieISColumn), dt750_040.QuotaGeieISColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me.Item(dt750_040.QuotaGeieISColumn), value, dt750_040.QuotaGeieISColumn.ColumnName)
            End Set
        End Property

        ReadOnly Property QuotaGeieIS(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(dt750_040.QuotaGeieISColumn), dt750_040.QuotaGeieISColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property UltDedGEIEIS() As Long
            Get
                Return Me.GetFieldlong(Me.Item(dt750_040.UltDedGEIEISColumn), dt750_040.UltDedGEIEISColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me.Item(dt750_040.UltDedGEIEISColumn), value, dt750_040.UltDedGEIEISColumn.ColumnName)
            End Set
        End Property

        ReadOnly Property UltDedGEIEIS(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(dt750_040.UltDedGEIEISColumn), dt750_040.UltDedGEIEISColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property TotAgAccZFU() As Long
            Get
                Return Me.GetFieldlong(Me.Item(dt750_040.TotAgAccZFUColumn), dt750_040.TotAgAccZFUColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me.Item(dt750_040.TotAgAccZFUColumn), value, dt750_040.TotAgAccZFUColumn.ColumnName)
            End Set
        End Property

        ReadOnly Property TotAgAccZFU(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(dt750_040.TotAgAccZFUColumn), dt750_040.TotAgAccZFUColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property TotAgevZFU() As Long
            Get
                Return Me.GetFieldlong(Me.Item(dt750_040.TotAgevZFUColumn), dt750_040.TotAgevZFUColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me.Item(dt750_040.TotAgevZFUColumn), value, dt750_040.TotAgevZFUColumn.ColumnName)
            End Set
        End Property

        ReadOnly Property TotAgevZFU(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(dt750_040.TotAgevZFUColumn), dt750_040.TotAgevZFUColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property RipFromRS37() As Long
            Get
                Return Me.GetFieldlong(Me.Item(dt750_040.RipFromRS37Column), dt750_040.RipFromRS37Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me.Item(dt750_040.RipFromRS37Column), value, dt750_040.RipFromRS37Column.ColumnName)
            End Set
        End Property

        ReadOnly Property RipFromRS37(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(dt750_040.RipFromRS37Column), dt750_040.RipFromRS37Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property CreAceIV() As Long
            Get
                Return Me.GetFieldlong(Me.Item(dt750_040.CreAceIVColumn), dt750_040.CreAceIVColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me.Item(dt750_040.CreAceIVColumn), value, dt750_040.CreAceIVColumn.ColumnName)
            End Set
        End Property

        ReadOnly Property CreAceIV(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(dt750_040.CreAceIVColumn), dt750_040.CreAceIVColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property CreAceIII() As Long
            Get
                Return Me.GetFieldlong(Me.Item(dt750_040.CreAceIIIColumn), dt750_040.CreAceIIIColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me.Item(dt750_040.CreAceIIIColumn), value, dt750_040.CreAceIIIColumn.ColumnName)
            End Set
        End Property

        ReadOnly Property CreAceIII(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(dt750_040.CreAceIIIColumn), dt750_040.CreAceIIIColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property CreAceII() As Long
            Get
                Return Me.GetFieldlong(Me.Item(dt750_040.CreAceIIColumn), dt750_040.CreAceIIColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me.Item(dt750_040.CreAceIIColumn), value, dt750_040.CreAceIIColumn.ColumnName)
            End Set
        End Property

        ReadOnly Property CreAceII(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me.Item(dt750_040.CreAceIIColumn), dt750_040.CreAceIIColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' CreAceI is declared with only the parameterless form, so a read with bolNegative set to
        ''' True is not available through this property name.
        ''' </summary>
        Public Property CreAceI() As Long
            Get
                Return Me.GetFieldlong(Me.Item(dt750_040.CreAceIColumn), dt750_040.CreAceIColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                Me.SetField(Me.Item(dt750_040.CreAceIColumn), value, dt750_040.CreAceIColumn.ColumnName)
            End Set
        End Property

    End Class

End Class

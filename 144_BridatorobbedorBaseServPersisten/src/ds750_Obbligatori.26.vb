Imports Bridator.Framework.Base.Serv_DefBase
Partial Public Class ds750_Obbligatori
    Inherits DataSetBase
    Partial Public Class _750_034Row
        Inherits DataRowBase

        Public Property CodEnteLoc() As String
            Get
                ' Each accessor passes the helper both the column's cell and the column's name,
                ' taken from the same table member, so the two always refer to the same column.
                Return Me.GetFieldString(Me(Me.dt750_034.CodEnteLocColumn), Me.dt750_034.CodEnteLocColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                ' Text is passed to SetField as given. This class applies no length, format or
                ' empty-value check to CodEnteLoc, ConfFatt, Iscritto, IscrittoREA, DirCamAnnoRif
                ' or Pagato.
                Me.SetField(Of String)(Me(Me.dt750_034.CodEnteLocColumn), Value, Me.dt750_034.CodEnteLocColumn.ColumnName)
            End Set
        End Property

        Public Property PercMagg() As Decimal
            Get
                ' The parameterless getter always passes False as the sign flag. Callers that need
                ' the other behaviour use the read-only overload, which forwards their flag
                ' unchanged. The same pairing repeats for every Decimal field here, and for
                ' E_Fatturato.
                Return Me.GetFieldDec(Me(Me.dt750_034.PercMaggColumn), Me.dt750_034.PercMaggColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                Me.SetField(Of Decimal)(Me(Me.dt750_034.PercMaggColumn), Value, Me.dt750_034.PercMaggColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' The flag exists only for reading. There is no setter taking it, so every write goes
        ''' through the parameterless property.
        ''' </summary>
        Public ReadOnly Property PercMagg(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.PercMaggColumn), Me.dt750_034.PercMaggColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpMagg() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.ImpMaggColumn), Me.dt750_034.ImpMaggColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                Me.SetField(Of Decimal)(Me(Me.dt750_034.ImpMaggColumn), Value, Me.dt750_034.ImpMaggColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property ImpMagg(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.ImpMaggColumn), Me.dt750_034.ImpMaggColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property TipoSogg() As Short
            Get
                ' The allowed codes are enforced only in the setter. A value placed in the column
                ' by any other route is returned as it is, without the 0 to 4 check.
                Return Me.GetFieldShort(Me(Me.dt750_034.TipoSoggColumn), Me.dt750_034.TipoSoggColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                ' Value.ToString is searched as a substring of the pipe-separated list, so only
                ' the single digits 0 to 4 match. Values such as -1 or 12 fail because the list
                ' holds no minus sign and a pipe separates every pair of digits.
                If "0|1|2|3|4".Contains(Value.ToString) = False Then
                    ' A rejected value shows a message box and the setter returns without writing.
                    ' The column keeps bridator previous value, and the caller gets no exception that
                    ' would tell it the assignment was refused.
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna TipoSogg della tabella 750_034", Value.ToString))
                Else
                    Me.SetField(Of Short)(Me(Me.dt750_034.TipoSoggColumn), Value, Me.dt750_034.TipoSoggColumn.ColumnName)
                End If
            End Set
        End Property

        Public Property TipoCateg() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_034.TipoCategColumn), Me.dt750_034.TipoCategColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                ' This uses the same substring check as TipoSogg, widened to 0 to 5. For example,
                ' 5 is stored here but refused by TipoSogg.
                If "0|1|2|3|4|5".Contains(Value.ToString) = False Then
                    ' As with TipoSogg, a rejected value leaves the column unchanged and raises no
                    ' exception.
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna TipoCateg della tabella 750_034", Value.ToString))
                Else
                    Me.SetField(Of Short)(Me(Me.dt750_034.TipoCategColumn), Value, Me.dt750_034.TipoCategColumn.ColumnName)
                End If
            End Set
        End Property

        Public Property ConfFatt() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_034.ConfFattColumn), Me.dt750_034.ConfFattColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Of String)(Me(Me.dt750_034.ConfFattColumn), Value, Me.dt750_034.ConfFattColumn.ColumnName)
            End Set
        End Property

        Public Property Calc_Fatt() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_034.Calc_FattColumn), Me.dt750_034.Calc_FattColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                ' Unlike TipoSogg and TipoCateg, this setter checks nothing, so any Short value is
                ' written.
                Me.SetField(Of Short)(Me(Me.dt750_034.Calc_FattColumn), Value, Me.dt750_034.Calc_FattColumn.ColumnName)
            End Set
        End Property

        Public Property E_Fatturato() As Long
            Get
                ' This follows the same flag pattern as the Decimal amounts, but goes through
                ' GetFieldlong because the column holds a Long.
                Return Me.GetFieldlong(Me(Me.dt750_034.E_FatturatoColumn), Me.dt750_034.E_FatturatoColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                Me.SetField(Of Long)(Me(Me.dt750_034.E_FatturatoColumn), Value, Me.dt750_034.E_FatturatoColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property E_Fatturato(ByVal bolNegative As Boolean) As Long
            Get
                Return Me.GetFieldlong(Me(Me.dt750_034.E_FatturatoColumn), Me.dt750_034.E_FatturatoColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Iscritto() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_034.IscrittoColumn), Me.dt750_034.IscrittoColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Of String)(Me(Me.dt750_034.IscrittoColumn), Value, Me.dt750_034.IscrittoColumn.ColumnName)
            End Set
        End Property

        Public Property IscrittoREA() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_034.IscrittoREAColumn), Me.dt750_034.IscrittoREAColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Of String)(Me(Me.dt750_034.IscrittoREAColumn), Value, Me.dt750_034.IscrittoREAColumn.ColumnName)
            End Set
        End Property

        Public Property DirCamDovuto() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.DirCamDovutoColumn), Me.dt750_034.DirCamDovutoColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                Me.SetField(Of Decimal)(Me(Me.dt750_034.DirCamDovutoColumn), Value, Me.dt750_034.DirCamDovutoColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property DirCamDovuto(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.DirCamDovutoColumn), Me.dt750_034.DirCamDovutoColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property DirCamVers() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.DirCamVersColumn), Me.dt750_034.DirCamVersColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                Me.SetField(Of Decimal)(Me(Me.dt750_034.DirCamVersColumn), Value, Me.dt750_034.DirCamVersColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property DirCamVers(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.DirCamVersColumn), Me.dt750_034.DirCamVersColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property NumUniLoc() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dt750_034.NumUniLocColumn), Me.dt750_034.NumUniLocColumn.ColumnName)
            End Get
            Set(ByVal Value As Short)
                Me.SetField(Of Short)(Me(Me.dt750_034.NumUniLocColumn), Value, Me.dt750_034.NumUniLocColumn.ColumnName)
            End Set
        End Property

        Public Property DirCamDovLoc() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.DirCamDovLocColumn), Me.dt750_034.DirCamDovLocColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                Me.SetField(Of Decimal)(Me(Me.dt750_034.DirCamDovLocColumn), Value, Me.dt750_034.DirCamDovLocColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property DirCamDovLoc(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.DirCamDovLocColumn), Me.dt750_034.DirCamDovLocColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property DirCamVersSede() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.DirCamVersSedeColumn), Me.dt750_034.DirCamVersSedeColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                Me.SetField(Of Decimal)(Me(Me.dt750_034.DirCamVersSedeColumn), Value, Me.dt750_034.DirCamVersSedeColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property DirCamVersSede(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.DirCamVersSedeColumn), Me.dt750_034.DirCamVersSedeColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property DirCamAnnoRif() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_034.DirCamAnnoRifColumn), Me.dt750_034.DirCamAnnoRifColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Of String)(Me(Me.dt750_034.DirCamAnnoRifColumn), Value, Me.dt750_034.DirCamAnnoRifColumn.ColumnName)
            End Set
        End Property

        Public Property DirAnnuo() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.DirAnnuoColumn), Me.dt750_034.DirAnnuoColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                Me.SetField(Of Decimal)(Me(Me.dt750_034.DirAnnuoColumn), Value, Me.dt750_034.DirAnnuoColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property DirAnnuo(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.DirAnnuoColumn), Me.dt750_034.DirAnnuoColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property DirAnnuoTot() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.DirAnnuoTotColumn), Me.dt750_034.DirAnnuoTotColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                Me.SetField(Of Decimal)(Me(Me.dt750_034.DirAnnuoTotColumn), Value, Me.dt750_034.DirAnnuoTotColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property DirAnnuoTot(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.DirAnnuoTotColumn), Me.dt750_034.DirAnnuoTotColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Pagato() As String
            Get
                Return Me.GetFieldString(Me(Me.dt750_034.PagatoColumn), Me.dt750_034.PagatoColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                Me.SetField(Of String)(Me(Me.dt750_034.PagatoColumn), Value, Me.dt750_034.PagatoColumn.ColumnName)
            End Set
        End Property

        Public Property SalIrapP() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.SalIrapPColumn), Me.dt750_034.SalIrapPColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                Me.SetField(Of Decimal)(Me(Me.dt750_034.SalIrapPColumn), Value, Me.dt750_034.SalIrapPColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property SalIrapP(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.SalIrapPColumn), Me.dt750_034.SalIrapPColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Acc1IrapP() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.Acc1IrapPColumn), Me.dt750_034.Acc1IrapPColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                Me.SetField(Of Decimal)(Me(Me.dt750_034.Acc1IrapPColumn), Value, Me.dt750_034.Acc1IrapPColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property Acc1IrapP(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.Acc1IrapPColumn), Me.dt750_034.Acc1IrapPColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property SalAltreImpP() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.SalAltreImpPColumn), Me.dt750_034.SalAltreImpPColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                Me.SetField(Of Decimal)(Me(Me.dt750_034.SalAltreImpPColumn), Value, Me.dt750_034.SalAltreImpPColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property SalAltreImpP(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.SalAltreImpPColumn), Me.dt750_034.SalAltreImpPColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property TotSalP() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.TotSalPColumn), Me.dt750_034.TotSalPColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                Me.SetField(Of Decimal)(Me(Me.dt750_034.TotSalPColumn), Value, Me.dt750_034.TotSalPColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property TotSalP(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.TotSalPColumn), Me.dt750_034.TotSalPColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property TotCreDimIP() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.TotCreDimIPColumn), Me.dt750_034.TotCreDimIPColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                Me.SetField(Of Decimal)(Me(Me.dt750_034.TotCreDimIPColumn), Value, Me.dt750_034.TotCreDimIPColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property TotCreDimIP(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.TotCreDimIPColumn), Me.dt750_034.TotCreDimIPColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property TotVersIP() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.TotVersIPColumn), Me.dt750_034.TotVersIPColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                Me.SetField(Of Decimal)(Me(Me.dt750_034.TotVersIPColumn), Value, Me.dt750_034.TotVersIPColumn.ColumnName)
            End Set
        End Property

        Public ReadOnly Property TotVersIP(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.TotVersIPColumn), Me.dt750_034.TotVersIPColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Acc2IrapP() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dt750_034.Acc2IrapPColumn), Me.dt750_034.Acc2IrapPColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                Me.SetField(Of Decimal)(Me(Me.dt750_034.Acc2IrapPColumn), Value, Me.dt750_034.Acc2IrapPColumn.ColumnName)
            End Set
        End Property
    End Class
End Class

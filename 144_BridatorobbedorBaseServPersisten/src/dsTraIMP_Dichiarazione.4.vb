Imports Bridator.Framework.Base.Serv_DefBase

Imports System
Imports System.Data



Partial Public Class dsTraIMP_Dichiarazione
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _IMP_001Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        ''' <summary>
        ''' The parameterless getter calls GetFieldDec with bolNegative fixed to False. Use the
        ''' overload below to pass True. Writes go through SetField with the column name, like every
        ''' other setter in this row.
        ''' </summary>
        Public Property Ali_1_5() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dtIMP_001.Ali_1_5Column), Me.dtIMP_001.Ali_1_5Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Decimal)(Me(Me.dtIMP_001.Ali_1_5Column), value, Me.dtIMP_001.Ali_1_5Column.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' This reads the same column as the Ali_1_5 property above, but the caller chooses
        ''' bolNegative. It is read-only, so values are still written through the parameterless
        ''' property.
        ''' </summary>
        Public ReadOnly Property Ali_1_5(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dtIMP_001.Ali_1_5Column), Me.dtIMP_001.Ali_1_5Column.ColumnName, bolNegative)
            End Get
        End Property
        
        ''' <summary>
        ''' Same pattern as Ali_1_5: the parameterless getter passes False for bolNegative.
        ''' </summary>
        Public Property Ali_1_6() As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dtIMP_001.Ali_1_6Column), Me.dtIMP_001.Ali_1_6Column.ColumnName, False)
            End Get
            Set
                Me.SetField(Of Decimal)(Me(Me.dtIMP_001.Ali_1_6Column), value, Me.dtIMP_001.Ali_1_6Column.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' Same column as Ali_1_6 above, with bolNegative chosen by the caller. It is read-only.
        ''' </summary>
        Public ReadOnly Property Ali_1_6(ByVal bolNegative As Boolean) As Decimal
            Get
                Return Me.GetFieldDec(Me(Me.dtIMP_001.Ali_1_6Column), Me.dtIMP_001.Ali_1_6Column.ColumnName, bolNegative)
            End Get
        End Property
        
        Public Property LiqFall() As String
            Get
                Return Me.GetFieldString(Me(Me.dtIMP_001.LiqFallColumn), Me.dtIMP_001.LiqFallColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dtIMP_001.LiqFallColumn), value, Me.dtIMP_001.LiqFallColumn.ColumnName)
            End Set
        End Property
        
        Public Property Codif() As String
            Get
                Return Me.GetFieldString(Me(Me.dtIMP_001.CodifColumn), Me.dtIMP_001.CodifColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dtIMP_001.CodifColumn), value, Me.dtIMP_001.CodifColumn.ColumnName)
            End Set
        End Property
        
        Public Property DesAt() As String
            Get
                Return Me.GetFieldString(Me(Me.dtIMP_001.DesAtColumn), Me.dtIMP_001.DesAtColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dtIMP_001.DesAtColumn), value, Me.dtIMP_001.DesAtColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' Short columns are read with GetFieldShort and written with SetField(Of Short). String
        ''' columns use GetFieldString and SetField(Of String). Match the helper and the type
        ''' argument to the column type when adding a field.
        ''' </summary>
        Public Property Tassazione() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dtIMP_001.TassazioneColumn), Me.dtIMP_001.TassazioneColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of Short)(Me(Me.dtIMP_001.TassazioneColumn), value, Me.dtIMP_001.TassazioneColumn.ColumnName)
            End Set
        End Property
        
        Public Property Trasparenza() As String
            Get
                Return Me.GetFieldString(Me(Me.dtIMP_001.TrasparenzaColumn), Me.dtIMP_001.TrasparenzaColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dtIMP_001.TrasparenzaColumn), value, Me.dtIMP_001.TrasparenzaColumn.ColumnName)
            End Set
        End Property
        
        Public Property GeneraScCont() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dtIMP_001.GeneraScContColumn), Me.dtIMP_001.GeneraScContColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of Short)(Me(Me.dtIMP_001.GeneraScContColumn), value, Me.dtIMP_001.GeneraScContColumn.ColumnName)
            End Set
        End Property
        
        Public Property TassCons() As String
            Get
                Return Me.GetFieldString(Me(Me.dtIMP_001.TassConsColumn), Me.dtIMP_001.TassConsColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dtIMP_001.TassConsColumn), value, Me.dtIMP_001.TassConsColumn.ColumnName)
            End Set
        End Property
        
        Public Property Trust() As String
            Get
                Return Me.GetFieldString(Me(Me.dtIMP_001.TrustColumn), Me.dtIMP_001.TrustColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dtIMP_001.TrustColumn), value, Me.dtIMP_001.TrustColumn.ColumnName)
            End Set
        End Property
        
        Public Property RegimeSIIQ() As String
            Get
                Return Me.GetFieldString(Me(Me.dtIMP_001.RegimeSIIQColumn), Me.dtIMP_001.RegimeSIIQColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dtIMP_001.RegimeSIIQColumn), value, Me.dtIMP_001.RegimeSIIQColumn.ColumnName)
            End Set
        End Property
        
        Public Property FlagIAnnoFisc() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dtIMP_001.FlagIAnnoFiscColumn), Me.dtIMP_001.FlagIAnnoFiscColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of Short)(Me(Me.dtIMP_001.FlagIAnnoFiscColumn), value, Me.dtIMP_001.FlagIAnnoFiscColumn.ColumnName)
            End Set
        End Property
        
        Public Property FlagIAnnoDed() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dtIMP_001.FlagIAnnoDedColumn), Me.dtIMP_001.FlagIAnnoDedColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of Short)(Me(Me.dtIMP_001.FlagIAnnoDedColumn), value, Me.dtIMP_001.FlagIAnnoDedColumn.ColumnName)
            End Set
        End Property
        
        Public Property RicStorico() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dtIMP_001.RicStoricoColumn), Me.dtIMP_001.RicStoricoColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of Short)(Me(Me.dtIMP_001.RicStoricoColumn), value, Me.dtIMP_001.RicStoricoColumn.ColumnName)
            End Set
        End Property
        
        Public Property CalcIres() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dtIMP_001.CalcIresColumn), Me.dtIMP_001.CalcIresColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of Short)(Me(Me.dtIMP_001.CalcIresColumn), value, Me.dtIMP_001.CalcIresColumn.ColumnName)
            End Set
        End Property
        
        Public Property CalcIrap() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dtIMP_001.CalcIrapColumn), Me.dtIMP_001.CalcIrapColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of Short)(Me(Me.dtIMP_001.CalcIrapColumn), value, Me.dtIMP_001.CalcIrapColumn.ColumnName)
            End Set
        End Property
        
        Public Property EMail() As String
            Get
                Return Me.GetFieldString(Me(Me.dtIMP_001.EMailColumn), Me.dtIMP_001.EMailColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dtIMP_001.EMailColumn), value, Me.dtIMP_001.EMailColumn.ColumnName)
            End Set
        End Property
        
        Public Property NonInviareMail() As String
            Get
                Return Me.GetFieldString(Me(Me.dtIMP_001.NonInviareMailColumn), Me.dtIMP_001.NonInviareMailColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dtIMP_001.NonInviareMailColumn), value, Me.dtIMP_001.NonInviareMailColumn.ColumnName)
            End Set
        End Property
        
        Public Property MailInviata() As String
            Get
                Return Me.GetFieldString(Me(Me.dtIMP_001.MailInviataColumn), Me.dtIMP_001.MailInviataColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dtIMP_001.MailInviataColumn), value, Me.dtIMP_001.MailInviataColumn.ColumnName)
            End Set
        End Property
        
        Public Property AttCess() As String
            Get
                Return Me.GetFieldString(Me(Me.dtIMP_001.AttCessColumn), Me.dtIMP_001.AttCessColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dtIMP_001.AttCessColumn), value, Me.dtIMP_001.AttCessColumn.ColumnName)
            End Set
        End Property
        
        Public Property CodReg() As String
            Get
                Return Me.GetFieldString(Me(Me.dtIMP_001.CodRegColumn), Me.dtIMP_001.CodRegColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dtIMP_001.CodRegColumn), value, Me.dtIMP_001.CodRegColumn.ColumnName)
            End Set
        End Property
        
        Public Property CodAtt() As String
            Get
                Return Me.GetFieldString(Me(Me.dtIMP_001.CodAttColumn), Me.dtIMP_001.CodAttColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dtIMP_001.CodAttColumn), value, Me.dtIMP_001.CodAttColumn.ColumnName)
            End Set
        End Property
        
        Public Property DesAtt() As String
            Get
                Return Me.GetFieldString(Me(Me.dtIMP_001.DesAttColumn), Me.dtIMP_001.DesAttColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dtIMP_001.DesAttColumn), value, Me.dtIMP_001.DesAttColumn.ColumnName)
            End Set
        End Property
        
        Public Property TipoCont() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dtIMP_001.TipoContColumn), Me.dtIMP_001.TipoContColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of Short)(Me(Me.dtIMP_001.TipoContColumn), value, Me.dtIMP_001.TipoContColumn.ColumnName)
            End Set
        End Property
        
        Public Property ImpCon() As String
            Get
                Return Me.GetFieldString(Me(Me.dtIMP_001.ImpConColumn), Me.dtIMP_001.ImpConColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dtIMP_001.ImpConColumn), value, Me.dtIMP_001.ImpConColumn.ColumnName)
            End Set
        End Property
        
        Public Property StatoDiv() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dtIMP_001.StatoDivColumn), Me.dtIMP_001.StatoDivColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of Short)(Me(Me.dtIMP_001.StatoDivColumn), value, Me.dtIMP_001.StatoDivColumn.ColumnName)
            End Set
        End Property
        
        Public Property StatoPF() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dtIMP_001.StatoPFColumn), Me.dtIMP_001.StatoPFColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of Short)(Me(Me.dtIMP_001.StatoPFColumn), value, Me.dtIMP_001.StatoPFColumn.ColumnName)
            End Set
        End Property
        
        Public Property Regione() As String
            Get
                Return Me.GetFieldString(Me(Me.dtIMP_001.RegioneColumn), Me.dtIMP_001.RegioneColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dtIMP_001.RegioneColumn), value, Me.dtIMP_001.RegioneColumn.ColumnName)
            End Set
        End Property
        
        Public Property CalcDispIrap() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dtIMP_001.CalcDispIrapColumn), Me.dtIMP_001.CalcDispIrapColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of Short)(Me(Me.dtIMP_001.CalcDispIrapColumn), value, Me.dtIMP_001.CalcDispIrapColumn.ColumnName)
            End Set
        End Property
        
        Public Property CodSog() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dtIMP_001.CodSogColumn), Me.dtIMP_001.CodSogColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of Short)(Me(Me.dtIMP_001.CodSogColumn), value, Me.dtIMP_001.CodSogColumn.ColumnName)
            End Set
        End Property
        
        Public Property DispIrap() As String
            Get
                Return Me.GetFieldString(Me(Me.dtIMP_001.DispIrapColumn), Me.dtIMP_001.DispIrapColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dtIMP_001.DispIrapColumn), value, Me.dtIMP_001.DispIrapColumn.ColumnName)
            End Set
        End Property
        
        Public Property Situaz() As String
            Get
                Return Me.GetFieldString(Me(Me.dtIMP_001.SituazColumn), Me.dtIMP_001.SituazColumn.ColumnName)
            End Get
            Set
                ' Only Situaz and Natura check their value before storing it. The check is
                ' String.Contains on the pipe-separated list. For example, "3" is found and
                ' stored, while "9" is not found. A rejected value shows a message and returns
                ' without writing, so the column keeps bridator previous value. No exception reaches
                ' the caller, so read the property back to see whether the assignment took effect.
                If (Not "6|1|2|3|4|5|7|8".Contains(value.ToString)) Then
                    ' MsgBox opens a modal dialog, so each rejected assignment waits for the user
                    ' to close it. Keep this in mind when rows are filled in a loop or without a
                    ' user present.
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna Situaz della tabella IMP_001", value.ToString))
                Else
                    ' The write happens only on this branch, after the value passed the list
                    ' check.
                    Me.SetField(Of String)(Me(Me.dtIMP_001.SituazColumn), value, Me.dtIMP_001.SituazColumn.ColumnName)
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Natura is a Short column, but bridator allowed values are kept as a string. A new allowed
        ''' code has to be added to that string in the setter.
        ''' </summary>
        Public Property Natura() As Short
            Get
                Return Me.GetFieldShort(Me(Me.dtIMP_001.NaturaColumn), Me.dtIMP_001.NaturaColumn.ColumnName)
            End Get
            Set
                ' The Short is turned into text before the lookup. For example, 23 becomes "23",
                ' is found and is stored. 30 becomes "30", is not found, so the message is shown
                ' and the field stays unchanged.
                If (Not "  |23|24|25|26|27|28|29|45|59|61".Contains(value.ToString)) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna Natura della tabella IMP_001", value.ToString))
                Else
                    ' The value is checked as text but stored through SetField(Of Short), so the
                    ' column keeps bridator numeric type.
                    Me.SetField(Of Short)(Me(Me.dtIMP_001.NaturaColumn), value, Me.dtIMP_001.NaturaColumn.ColumnName)
                End If
            End Set
        End Property
        
        Public Property CodRegOld() As String
            Get
                Return Me.GetFieldString(Me(Me.dtIMP_001.CodRegOldColumn), Me.dtIMP_001.CodRegOldColumn.ColumnName)
            End Get
            Set
                Me.SetField(Of String)(Me(Me.dtIMP_001.CodRegOldColumn), value, Me.dtIMP_001.CodRegOldColumn.ColumnName)
            End Set
        End Property
    End Class
    
End Class

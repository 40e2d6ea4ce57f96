Partial Public Class dsAnagrafica750
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _750_001Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        ''' <summary>
        ''' Each property passes the base helpers both the cell and the column name. Only Natura,
        ''' Situaz and EveNat filter a value before writing; every other setter stores what it is
        ''' given.
        ''' </summary>
        Public Property PrgTipoDichRed() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dt750_001.PrgTipoDichRedColumn), dt750_001.PrgTipoDichRedColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_001.PrgTipoDichRedColumn), value, dt750_001.PrgTipoDichRedColumn.ColumnName)
            End Set
        End Property
        
        Public Property ReddIrap() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dt750_001.ReddIrapColumn), dt750_001.ReddIrapColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_001.ReddIrapColumn), value, dt750_001.ReddIrapColumn.ColumnName)
            End Set
        End Property
        
        Public Property PrgTipoDichIrap() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dt750_001.PrgTipoDichIrapColumn), dt750_001.PrgTipoDichIrapColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_001.PrgTipoDichIrapColumn), value, dt750_001.PrgTipoDichIrapColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' TipoDichSemp770 is a Short, while bridator companion CorrIntParz770 below is a String. Keep
        ''' these types in step with the table columns when changing either one.
        ''' </summary>
        Public Property TipoDichSemp770() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dt750_001.TipoDichSemp770Column), dt750_001.TipoDichSemp770Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_001.TipoDichSemp770Column), value, dt750_001.TipoDichSemp770Column.ColumnName)
            End Set
        End Property
        
        Public Property CorrIntParz770() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_001.CorrIntParz770Column), dt750_001.CorrIntParz770Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_001.CorrIntParz770Column), value, dt750_001.CorrIntParz770Column.ColumnName)
            End Set
        End Property
        
        Public Property TipoDichCNM() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dt750_001.TipoDichCNMColumn), dt750_001.TipoDichCNMColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_001.TipoDichCNMColumn), value, dt750_001.TipoDichCNMColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' IniPer and FinPer are plain strings. This row enforces no format on them and no ordering
        ''' between them.
        ''' </summary>
        Public Property IniPer() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_001.IniPerColumn), dt750_001.IniPerColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_001.IniPerColumn), value, dt750_001.IniPerColumn.ColumnName)
            End Set
        End Property
        
        Public Property FinPer() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_001.FinPerColumn), dt750_001.FinPerColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_001.FinPerColumn), value, dt750_001.FinPerColumn.ColumnName)
            End Set
        End Property
        
        Public Property Simulazione() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_001.SimulazioneColumn), dt750_001.SimulazioneColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_001.SimulazioneColumn), value, dt750_001.SimulazioneColumn.ColumnName)
            End Set
        End Property
        
        Public Property PrgTipoDichCNM() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dt750_001.PrgTipoDichCNMColumn), dt750_001.PrgTipoDichCNMColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_001.PrgTipoDichCNMColumn), value, dt750_001.PrgTipoDichCNMColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' CodFis and ParIva are stored exactly as given, with no length or format check at this
        ''' level.
        ''' </summary>
        Public Property CodFis() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_001.CodFisColumn), dt750_001.CodFisColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_001.CodFisColumn), value, dt750_001.CodFisColumn.ColumnName)
            End Set
        End Property
        
        Public Property ParIva() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_001.ParIvaColumn), dt750_001.ParIvaColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_001.ParIvaColumn), value, dt750_001.ParIvaColumn.ColumnName)
            End Set
        End Property
        
        Public Property TelefonoS() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_001.TelefonoSColumn), dt750_001.TelefonoSColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_001.TelefonoSColumn), value, dt750_001.TelefonoSColumn.ColumnName)
            End Set
        End Property
        
        Public Property Fax() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_001.FaxColumn), dt750_001.FaxColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_001.FaxColumn), value, dt750_001.FaxColumn.ColumnName)
            End Set
        End Property
        
        Public Property Denom1() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_001.Denom1Column), dt750_001.Denom1Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_001.Denom1Column), value, dt750_001.Denom1Column.ColumnName)
            End Set
        End Property
        
        Public Property Denom2() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_001.Denom2Column), dt750_001.Denom2Column.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_001.Denom2Column), value, dt750_001.Denom2Column.ColumnName)
            End Set
        End Property
        
        Public Property EMail() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_001.EMailColumn), dt750_001.EMailColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_001.EMailColumn), value, dt750_001.EMailColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' The Leg fields here and the Fis fields further down mirror each other field for field:
        ''' MM, AA, CodCom, Com, Pro, Ind, Cap. A change to one group of accessors has a counterpart
        ''' in the other.
        ''' </summary>
        Public Property MMLeg() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_001.MMLegColumn), dt750_001.MMLegColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_001.MMLegColumn), value, dt750_001.MMLegColumn.ColumnName)
            End Set
        End Property
        
        Public Property AALeg() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_001.AALegColumn), dt750_001.AALegColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_001.AALegColumn), value, dt750_001.AALegColumn.ColumnName)
            End Set
        End Property
        
        Public Property CodComLeg() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_001.CodComLegColumn), dt750_001.CodComLegColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_001.CodComLegColumn), value, dt750_001.CodComLegColumn.ColumnName)
            End Set
        End Property
        
        Public Property ComLeg() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_001.ComLegColumn), dt750_001.ComLegColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_001.ComLegColumn), value, dt750_001.ComLegColumn.ColumnName)
            End Set
        End Property
        
        Public Property ProLeg() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_001.ProLegColumn), dt750_001.ProLegColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_001.ProLegColumn), value, dt750_001.ProLegColumn.ColumnName)
            End Set
        End Property
        
        Public Property IndLeg() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_001.IndLegColumn), dt750_001.IndLegColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_001.IndLegColumn), value, dt750_001.IndLegColumn.ColumnName)
            End Set
        End Property
        
        Public Property CapLeg() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_001.CapLegColumn), dt750_001.CapLegColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_001.CapLegColumn), value, dt750_001.CapLegColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' This starts the fiscal group, which matches the legal group above one to one.
        ''' </summary>
        Public Property MMFis() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_001.MMFisColumn), dt750_001.MMFisColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_001.MMFisColumn), value, dt750_001.MMFisColumn.ColumnName)
            End Set
        End Property
        
        Public Property AAFis() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_001.AAFisColumn), dt750_001.AAFisColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_001.AAFisColumn), value, dt750_001.AAFisColumn.ColumnName)
            End Set
        End Property
        
        Public Property CodComFis() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_001.CodComFisColumn), dt750_001.CodComFisColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_001.CodComFisColumn), value, dt750_001.CodComFisColumn.ColumnName)
            End Set
        End Property
        
        Public Property ComFis() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_001.ComFisColumn), dt750_001.ComFisColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_001.ComFisColumn), value, dt750_001.ComFisColumn.ColumnName)
            End Set
        End Property
        
        Public Property ProFis() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_001.ProFisColumn), dt750_001.ProFisColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_001.ProFisColumn), value, dt750_001.ProFisColumn.ColumnName)
            End Set
        End Property
        
        Public Property IndFis() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_001.IndFisColumn), dt750_001.IndFisColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_001.IndFisColumn), value, dt750_001.IndFisColumn.ColumnName)
            End Set
        End Property
        
        Public Property CapFis() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_001.CapFisColumn), dt750_001.CapFisColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_001.CapFisColumn), value, dt750_001.CapFisColumn.ColumnName)
            End Set
        End Property
        
        Public Property Natura() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_001.NaturaColumn), dt750_001.NaturaColumn.ColumnName)
            End Get
            Set
                ' The allowed choices are kept as one pipe-separated literal, and the test is
                ' String.Contains on that literal. It runs before the write, so a rejected value
                ' never reaches the row. The leading two spaces make a two-space code one of the
                ' accepted choices.
                If Not "  |23|24|25|26|27|28|29|45|59|61".Contains(value.ToString) Then
                    ' A rejected value shows a message box and the setter returns normally. No
                    ' exception is raised and the column keeps bridator previous value, so a caller
                    ' cannot tell from the call alone that the write was dropped.
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna Natura della tabella 750_001", value.ToString))
                Else
                    MyBase.SetField(Me(Me.dt750_001.NaturaColumn), value, dt750_001.NaturaColumn.ColumnName)
                End If
            End Set
        End Property
        
        Public Property Situaz() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_001.SituazColumn), dt750_001.SituazColumn.ColumnName)
            End Get
            Set
                ' This uses the same guard as Natura. Adding or removing a choice means editing
                ' this literal, and the order of the entries has no effect on the test.
                If Not "6|1|2|3|4|5|7|8".Contains(value.ToString) Then
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna Situaz della tabella 750_001", value.ToString))
                Else
                    MyBase.SetField(Me(Me.dt750_001.SituazColumn), value, dt750_001.SituazColumn.ColumnName)
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' FiscFus has no choice guard, unlike the Natura, Situaz and EveNat columns next to it, so
        ''' any string is written.
        ''' </summary>
        Public Property FiscFus() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_001.FiscFusColumn), dt750_001.FiscFusColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_001.FiscFusColumn), value, dt750_001.FiscFusColumn.ColumnName)
            End Set
        End Property
        
        Public Property EveNat() As Short
            Get
                Return MyBase.GetFieldShort(Me(Me.dt750_001.EveNatColumn), dt750_001.EveNatColumn.ColumnName)
            End Get
            Set
                ' EveNat is numeric, so the Short is turned into bridator decimal text before the test.
                ' For example, 99 is checked as "99" and passes, while 5 is checked as "5" and is
                ' rejected with the message.
                If Not "0|1|2|99".Contains(value.ToString) Then
                    ' As with the string columns, the rejected number is only reported and the
                    ' stored value stays as it was.
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna EveNat della tabella 750_001", value.ToString))
                Else
                    MyBase.SetField(Me(Me.dt750_001.EveNatColumn), value, dt750_001.EveNatColumn.ColumnName)
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' GrandiContr is also written without a choice check.
        ''' </summary>
        Public Property GrandiContr() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dt750_001.GrandiContrColumn), dt750_001.GrandiContrColumn.ColumnName)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_001.GrandiContrColumn), value, dt750_001.GrandiContrColumn.ColumnName)
            End Set
        End Property
        
    End Class
    
End Class

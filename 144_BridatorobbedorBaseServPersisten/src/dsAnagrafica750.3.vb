Option Strict Off
Option Explicit On

Partial Public Class dsAnagrafica750
    Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase
    
    Partial Public Class _750_001Row
        Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataRowBase
        
        Public Property MailInviataVers() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_001.MailInviataVersColumn), Me.dt750_001.MailInviataVersColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_001.MailInviataVersColumn), value, Me.dt750_001.MailInviataVersColumn.ColumnName)
            End Set
        End Property
        
        Public Property ForzaQuadro() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_001.ForzaQuadroColumn), Me.dt750_001.ForzaQuadroColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_001.ForzaQuadroColumn), value, Me.dt750_001.ForzaQuadroColumn.ColumnName)
            End Set
        End Property
        
        Public Property CollImmobiliDis() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_001.CollImmobiliDisColumn), Me.dt750_001.CollImmobiliDisColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_001.CollImmobiliDisColumn), value, Me.dt750_001.CollImmobiliDisColumn.ColumnName)
            End Set
        End Property
        
        Public Property VariazioneCodFis() As Short
            Get
                Return Me.GetFieldShort(Me.Item(Me.dt750_001.VariazioneCodFisColumn), Me.dt750_001.VariazioneCodFisColumn.ColumnName)
            End Get
            Set
                ' Only 0 and 1 are accepted. A Short's text is digits with an optional minus sign
                ' and never contains the separator, so only those two values match the list.
                If "0|1".Contains(value.ToString) = False Then
                    ' A rejected value raises no exception. The user sees a blocking message box
                    ' and the setter returns, so the stored value stays as it was and the caller
                    ' is not told.
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna VariazioneCodFis della tabella 750_001", value.ToString))
                    Exit Property
                End If
                ' Reached only for 0 or 1.
                Me.SetField(Me.Item(Me.dt750_001.VariazioneCodFisColumn), value, Me.dt750_001.VariazioneCodFisColumn.ColumnName)
            End Set
        End Property
        
        Public Property StatoPost() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_001.StatoPostColumn), Me.dt750_001.StatoPostColumn.ColumnName)
            End Get
            Set
                ' The check is a substring test of the value's text against this list. The listed
                ' choices are a single blank and the digits 1 to 4.
                If " |1|2|3|4".Contains(value.ToString) = False Then
                    ' As with VariazioneCodFis, a rejected value only shows the warning. The
                    ' column keeps bridator previous content and the caller gets no error.
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna StatoPost della tabella 750_001", value.ToString))
                    Exit Property
                End If
                ' Written only after the list check passes. The other string columns of this row
                ' are written without any check.
                Me.SetField(Me.Item(Me.dt750_001.StatoPostColumn), value, Me.dt750_001.StatoPostColumn.ColumnName)
            End Set
        End Property
        
        Public Property DatEffGiu() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_001.DatEffGiuColumn), Me.dt750_001.DatEffGiuColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_001.DatEffGiuColumn), value, Me.dt750_001.DatEffGiuColumn.ColumnName)
            End Set
        End Property
        
        Public Property DatCarRPrec() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_001.DatCarRPrecColumn), Me.dt750_001.DatCarRPrecColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_001.DatCarRPrecColumn), value, Me.dt750_001.DatCarRPrecColumn.ColumnName)
            End Set
        End Property
        
        Public Property StatoTelDich() As Short
            Get
                Return Me.GetFieldShort(Me.Item(Me.dt750_001.StatoTelDichColumn), Me.dt750_001.StatoTelDichColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_001.StatoTelDichColumn), value, Me.dt750_001.StatoTelDichColumn.ColumnName)
            End Set
        End Property
        
        Public Property StatoTelDichIrap() As Short
            Get
                Return Me.GetFieldShort(Me.Item(Me.dt750_001.StatoTelDichIrapColumn), Me.dt750_001.StatoTelDichIrapColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_001.StatoTelDichIrapColumn), value, Me.dt750_001.StatoTelDichIrapColumn.ColumnName)
            End Set
        End Property
        
        Public Property ImpresaSociale() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_001.ImpresaSocialeColumn), Me.dt750_001.ImpresaSocialeColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_001.ImpresaSocialeColumn), value, Me.dt750_001.ImpresaSocialeColumn.ColumnName)
            End Set
        End Property
        
        Public Property Art32Quater() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_001.Art32QuaterColumn), Me.dt750_001.Art32QuaterColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_001.Art32QuaterColumn), value, Me.dt750_001.Art32QuaterColumn.ColumnName)
            End Set
        End Property
        
        Public Property MailInviataVer() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_001.MailInviataVerColumn), Me.dt750_001.MailInviataVerColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_001.MailInviataVerColumn), value, Me.dt750_001.MailInviataVerColumn.ColumnName)
            End Set
        End Property
        
        Public Property MailInviataRiep() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_001.MailInviataRiepColumn), Me.dt750_001.MailInviataRiepColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_001.MailInviataRiepColumn), value, Me.dt750_001.MailInviataRiepColumn.ColumnName)
            End Set
        End Property
        
        Public Property MailInvVersamenti() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_001.MailInvVersamentiColumn), Me.dt750_001.MailInvVersamentiColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_001.MailInvVersamentiColumn), value, Me.dt750_001.MailInvVersamentiColumn.ColumnName)
            End Set
        End Property
        
        Public Property CodCafCassFisc() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_001.CodCafCassFiscColumn), Me.dt750_001.CodCafCassFiscColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_001.CodCafCassFiscColumn), value, Me.dt750_001.CodCafCassFiscColumn.ColumnName)
            End Set
        End Property
        
        Public Property StatoOTPImpTelRedd() As Short
            Get
                Return Me.GetFieldShort(Me.Item(Me.dt750_001.StatoOTPImpTelReddColumn), Me.dt750_001.StatoOTPImpTelReddColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_001.StatoOTPImpTelReddColumn), value, Me.dt750_001.StatoOTPImpTelReddColumn.ColumnName)
            End Set
        End Property
        
        Public Property StatoOTPImpTelIrap() As Short
            Get
                Return Me.GetFieldShort(Me.Item(Me.dt750_001.StatoOTPImpTelIrapColumn), Me.dt750_001.StatoOTPImpTelIrapColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_001.StatoOTPImpTelIrapColumn), value, Me.dt750_001.StatoOTPImpTelIrapColumn.ColumnName)
            End Set
        End Property
        
        Public Property StatoOTPImpTelRipUt() As Short
            Get
                Return Me.GetFieldShort(Me.Item(Me.dt750_001.StatoOTPImpTelRipUtColumn), Me.dt750_001.StatoOTPImpTelRipUtColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_001.StatoOTPImpTelRipUtColumn), value, Me.dt750_001.StatoOTPImpTelRipUtColumn.ColumnName)
            End Set
        End Property
        
        Public Property StatoOTPCreOn() As Short
            Get
                Return Me.GetFieldShort(Me.Item(Me.dt750_001.StatoOTPCreOnColumn), Me.dt750_001.StatoOTPCreOnColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_001.StatoOTPCreOnColumn), value, Me.dt750_001.StatoOTPCreOnColumn.ColumnName)
            End Set
        End Property
        
        Public Property DatCesxPartSoci() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_001.DatCesxPartSociColumn), Me.dt750_001.DatCesxPartSociColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_001.DatCesxPartSociColumn), value, Me.dt750_001.DatCesxPartSociColumn.ColumnName)
            End Set
        End Property
        
        Public Property ImmSeqEse() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_001.ImmSeqEseColumn), Me.dt750_001.ImmSeqEseColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_001.ImmSeqEseColumn), value, Me.dt750_001.ImmSeqEseColumn.ColumnName)
            End Set
        End Property
        
        Public Property Sys_NumArc() As String
            Get
                Return Me.GetFieldString(Me.Item(Me.dt750_001.Sys_NumArcColumn), Me.dt750_001.Sys_NumArcColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_001.Sys_NumArcColumn), value, Me.dt750_001.Sys_NumArcColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' Integer column, read and written like the other fields with no range check in this
        ''' setter.
        ''' </summary>
        Public Property Sys_Identity() As Integer
            Get
                Return Me.GetFieldInt(Me.Item(Me.dt750_001.Sys_IdentityColumn), Me.dt750_001.Sys_IdentityColumn.ColumnName)
            End Get
            Set
                Me.SetField(Me.Item(Me.dt750_001.Sys_IdentityColumn), value, Me.dt750_001.Sys_IdentityColumn.ColumnName)
            End Set
        End Property
        
        ''' <summary>
        ''' Returns the 750_088 rows linked to this record through the data set relation named here.
        ''' If the record has no linked rows, the result is an empty array, not Nothing.
        ''' </summary>
        Public Function Get750_088Rows() As _750_088Row()
            ' The relation is looked up by bridator exact name. If no relation in the data set has this
            ' name, the lookup gives Nothing and GetChildRows throws. The cast to the typed array
            ' assumes the child table produces _750_088Row objects.
            Return CType(MyBase.GetChildRows(MyBase.Table.ChildRelations("750_001750_088")),_750_088Row())
        End Function
        
    End Class
    
End Class

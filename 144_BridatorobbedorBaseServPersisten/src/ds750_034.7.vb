Partial Public Class ds750_034
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Partial Public Class _750_034Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase


        ''' <summary>
        ''' Each amount comes as a pair. This read/write form always passes False as the negative
        ''' flag. The parameterised read-only overload of the same name lets the caller choose that
        ''' flag.
        ''' </summary>
        Public Property ImpSosRidRate() As Decimal
            Get
                ' The cell is read through the row indexer by column object. The column name
                ' travels with it, so GetFieldDec receives both the raw value and the name.
                Return GetFieldDec(Me(Me.dt750_034.ImpSosRidRateColumn), Me.dt750_034.ImpSosRidRateColumn.ColumnName, False)
            End Get
            Set
                ' The setter has no sign or range handling, so any Decimal is stored as given. The
                ' bolNegative option affects reads only.
                SetField(Me(Me.dt750_034.ImpSosRidRateColumn), value, Me.dt750_034.ImpSosRidRateColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' This overload is read-only, so there is no write path that takes bolNegative.
        ''' Assignments always go through the parameterless property above.
        ''' </summary>
        Public ReadOnly Property ImpSosRidRate(ByVal bolNegative As Boolean) As Decimal
            Get
                ' bolNegative is passed through unchanged. With False this gives the same result
                ' as the parameterless getter.
                Return GetFieldDec(Me(Me.dt750_034.ImpSosRidRateColumn), Me.dt750_034.ImpSosRidRateColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property FlagUtiCre() As Short
            Get
                ' The getter does no range check. It returns whatever the column holds, including
                ' values stored without going through this setter.
                Return GetFieldShort(Me(Me.dt750_034.FlagUtiCreColumn), Me.dt750_034.FlagUtiCreColumn.ColumnName)
            End Get
            Set
                ' The check is a substring test on "0|1", not a list lookup. A Short's text is
                ' only digits and an optional minus sign, so only "0" and "1" occur in it. For
                ' example, 1 passes, while 10 ("10") and -1 ("-1") fail. If the allowed set grows,
                ' this test has to change with it.
                If Not ("0|1".Contains(value.ToString())) Then
                    ' A rejected value only raises a message box. No exception is thrown, the
                    ' column keeps bridator previous value, and the caller carries on as if the
                    ' assignment had worked.
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna FlagUtiCre della tabella 750_034", value.ToString))
                Else
                    ' SetField is reached only for 0 or 1, so no other value can be written to
                    ' FlagUtiCre through this property.
                    SetField(Me(Me.dt750_034.FlagUtiCreColumn), value, Me.dt750_034.FlagUtiCreColumn.ColumnName)
                End If
            End Set
        End Property

        Public Property SalIrap() As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.SalIrapColumn), Me.dt750_034.SalIrapColumn.ColumnName, False)
            End Get
            Set
                SetField(Me(Me.dt750_034.SalIrapColumn), value, Me.dt750_034.SalIrapColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property SalIrap(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.SalIrapColumn), Me.dt750_034.SalIrapColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Acc1Irap() As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.Acc1IrapColumn), Me.dt750_034.Acc1IrapColumn.ColumnName, False)
            End Get
            Set
                SetField(Me(Me.dt750_034.Acc1IrapColumn), value, Me.dt750_034.Acc1IrapColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property Acc1Irap(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.Acc1IrapColumn), Me.dt750_034.Acc1IrapColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpSostQ49() As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.ImpSostQ49Column), Me.dt750_034.ImpSostQ49Column.ColumnName, False)
            End Get
            Set
                SetField(Me(Me.dt750_034.ImpSostQ49Column), value, Me.dt750_034.ImpSostQ49Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ImpSostQ49(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.ImpSostQ49Column), Me.dt750_034.ImpSostQ49Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Acc1Etica() As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.Acc1EticaColumn), Me.dt750_034.Acc1EticaColumn.ColumnName, False)
            End Get
            Set
                SetField(Me(Me.dt750_034.Acc1EticaColumn), value, Me.dt750_034.Acc1EticaColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property Acc1Etica(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.Acc1EticaColumn), Me.dt750_034.Acc1EticaColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property SalIVAFE() As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.SalIVAFEColumn), Me.dt750_034.SalIVAFEColumn.ColumnName, False)
            End Get
            Set
                SetField(Me(Me.dt750_034.SalIVAFEColumn), value, Me.dt750_034.SalIVAFEColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property SalIVAFE(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.SalIVAFEColumn), Me.dt750_034.SalIVAFEColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Acc1IVAFE() As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.Acc1IVAFEColumn), Me.dt750_034.Acc1IVAFEColumn.ColumnName, False)
            End Get
            Set
                SetField(Me(Me.dt750_034.Acc1IVAFEColumn), value, Me.dt750_034.Acc1IVAFEColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property Acc1IVAFE(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.Acc1IVAFEColumn), Me.dt750_034.Acc1IVAFEColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property SalIVIE() As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.SalIVIEColumn), Me.dt750_034.SalIVIEColumn.ColumnName, False)
            End Get
            Set
                SetField(Me(Me.dt750_034.SalIVIEColumn), value, Me.dt750_034.SalIVIEColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property SalIVIE(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.SalIVIEColumn), Me.dt750_034.SalIVIEColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property Acc1IVIE() As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.Acc1IVIEColumn), Me.dt750_034.Acc1IVIEColumn.ColumnName, False)
            End Get
            Set
                SetField(Me(Me.dt750_034.Acc1IVIEColumn), value, Me.dt750_034.Acc1IVIEColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property Acc1IVIE(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.Acc1IVIEColumn), Me.dt750_034.Acc1IVIEColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property DirCamPrinc() As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.DirCamPrincColumn), Me.dt750_034.DirCamPrincColumn.ColumnName, False)
            End Get
            Set
                SetField(Me(Me.dt750_034.DirCamPrincColumn), value, Me.dt750_034.DirCamPrincColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property DirCamPrinc(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.DirCamPrincColumn), Me.dt750_034.DirCamPrincColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property DirCamUniLoc() As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.DirCamUniLocColumn), Me.dt750_034.DirCamUniLocColumn.ColumnName, False)
            End Get
            Set
                SetField(Me(Me.dt750_034.DirCamUniLocColumn), value, Me.dt750_034.DirCamUniLocColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property DirCamUniLoc(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.DirCamUniLocColumn), Me.dt750_034.DirCamUniLocColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' DirCamTot is stored in bridator own column. Nothing here derives it from DirCamPrinc and
        ''' DirCamUniLoc or keeps it in step when they change.
        ''' </summary>
        Public Property DirCamTot() As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.DirCamTotColumn), Me.dt750_034.DirCamTotColumn.ColumnName, False)
            End Get
            Set
                SetField(Me(Me.dt750_034.DirCamTotColumn), value, Me.dt750_034.DirCamTotColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property DirCamTot(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.DirCamTotColumn), Me.dt750_034.DirCamTotColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property IvaStuE() As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.IvaStuEColumn), Me.dt750_034.IvaStuEColumn.ColumnName, False)
            End Get
            Set
                SetField(Me(Me.dt750_034.IvaStuEColumn), value, Me.dt750_034.IvaStuEColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property IvaStuE(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.IvaStuEColumn), Me.dt750_034.IvaStuEColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property IvaStuF() As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.IvaStuFColumn), Me.dt750_034.IvaStuFColumn.ColumnName, False)
            End Get
            Set
                SetField(Me(Me.dt750_034.IvaStuFColumn), value, Me.dt750_034.IvaStuFColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property IvaStuF(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.IvaStuFColumn), Me.dt750_034.IvaStuFColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property IvaStuG() As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.IvaStuGColumn), Me.dt750_034.IvaStuGColumn.ColumnName, False)
            End Get
            Set
                SetField(Me(Me.dt750_034.IvaStuGColumn), value, Me.dt750_034.IvaStuGColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property IvaStuG(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.IvaStuGColumn), Me.dt750_034.IvaStuGColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' IvaStu is an independent column. Writing IvaStuE, IvaStuF or IvaStuG does not update it,
        ''' and writing it does not touch them.
        ''' </summary>
        Public Property IvaStu() As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.IvaStuColumn), Me.dt750_034.IvaStuColumn.ColumnName, False)
            End Get
            Set
                SetField(Me(Me.dt750_034.IvaStuColumn), value, Me.dt750_034.IvaStuColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property IvaStu(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.IvaStuColumn), Me.dt750_034.IvaStuColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property SalSostQ8() As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.SalSostQ8Column), Me.dt750_034.SalSostQ8Column.ColumnName, False)
            End Get
            Set
                SetField(Me(Me.dt750_034.SalSostQ8Column), value, Me.dt750_034.SalSostQ8Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property SalSostQ8(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.SalSostQ8Column), Me.dt750_034.SalSostQ8Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpSostQ14() As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.ImpSostQ14Column), Me.dt750_034.ImpSostQ14Column.ColumnName, False)
            End Get
            Set
                SetField(Me(Me.dt750_034.ImpSostQ14Column), value, Me.dt750_034.ImpSostQ14Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ImpSostQ14(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.ImpSostQ14Column), Me.dt750_034.ImpSostQ14Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpSostQ19Man() As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.ImpSostQ19ManColumn), Me.dt750_034.ImpSostQ19ManColumn.ColumnName, False)
            End Get
            Set
                SetField(Me(Me.dt750_034.ImpSostQ19ManColumn), value, Me.dt750_034.ImpSostQ19ManColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ImpSostQ19Man(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.ImpSostQ19ManColumn), Me.dt750_034.ImpSostQ19ManColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' ImpSostQ19 and ImpSostQ19Man are separate columns with separate setters. Neither is
        ''' copied to or checked against the other in this row.
        ''' </summary>
        Public Property ImpSostQ19() As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.ImpSostQ19Column), Me.dt750_034.ImpSostQ19Column.ColumnName, False)
            End Get
            Set
                SetField(Me(Me.dt750_034.ImpSostQ19Column), value, Me.dt750_034.ImpSostQ19Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ImpSostQ19(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.ImpSostQ19Column), Me.dt750_034.ImpSostQ19Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ImpSostQ24() As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.ImpSostQ24Column), Me.dt750_034.ImpSostQ24Column.ColumnName, False)
            End Get
            Set
                SetField(Me(Me.dt750_034.ImpSostQ24Column), value, Me.dt750_034.ImpSostQ24Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ImpSostQ24(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dt750_034.ImpSostQ24Column), Me.dt750_034.ImpSostQ24Column.ColumnName, bolNegative)
            End Get
        End Property

    End Class

End Class

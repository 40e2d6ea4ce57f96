Option Strict Off
Option Explicit On

Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class dsTraIMP_Dichiarazione
    Inherits DataSetBase

    Partial Public Class _IMP_072Row
        Inherits DataRowBase

        ''' <summary>
        ''' The plain getter always passes False as the sign flag. It therefore returns the stored
        ''' amount without the negative option GetFieldDec offers.
        ''' </summary>
        Public Property IntPassFinSott() As Decimal
            Get
                ' Indexing the row by DataColumn reads the current version of the field. On a row
                ' marked Deleted, ADO.NET throws DeletedRowInaccessibleException before
                ' GetFieldDec runs. The column name travels with the raw value so the helper can
                ' refer to the field by name.
                Return GetFieldDec(Me(Me.dtIMP_072.IntPassFinSottColumn), Me.dtIMP_072.IntPassFinSottColumn.ColumnName, False)
            End Get
            Set
                ' The type argument fixes the written value as Decimal. With Option Strict Off,
                ' callers may assign Double or other numerics, which convert implicitly here. A
                ' Double outside Decimal's range raises OverflowException at the assignment,
                ' before SetField is reached.
                SetField(Of Decimal)(Me(Me.dtIMP_072.IntPassFinSottColumn), value, Me.dtIMP_072.IntPassFinSottColumn.ColumnName)
            End Set
        End Property


        ''' <summary>
        ''' This read-only overload forwards bolNegative unchanged to GetFieldDec. With False it
        ''' matches the parameterless getter. There is no setter with this signature, so every write
        ''' goes through the parameterless property whatever sign was used when reading.
        ''' </summary>
        Public ReadOnly Property IntPassFinSott(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dtIMP_072.IntPassFinSottColumn), Me.dtIMP_072.IntPassFinSottColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property IntPassCanLeasing() As Decimal
            Get
                Return GetFieldDec(Me(Me.dtIMP_072.IntPassCanLeasingColumn), Me.dtIMP_072.IntPassCanLeasingColumn.ColumnName, False)
            End Get
            Set
                SetField(Of Decimal)(Me(Me.dtIMP_072.IntPassCanLeasingColumn), value, Me.dtIMP_072.IntPassCanLeasingColumn.ColumnName)
            End Set
        End Property


        Public ReadOnly Property IntPassCanLeasing(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dtIMP_072.IntPassCanLeasingColumn), Me.dtIMP_072.IntPassCanLeasingColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property IntPassImm() As Decimal
            Get
                Return GetFieldDec(Me(Me.dtIMP_072.IntPassImmColumn), Me.dtIMP_072.IntPassImmColumn.ColumnName, False)
            End Get
            Set
                SetField(Of Decimal)(Me(Me.dtIMP_072.IntPassImmColumn), value, Me.dtIMP_072.IntPassImmColumn.ColumnName)
            End Set
        End Property


        Public ReadOnly Property IntPassImm(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dtIMP_072.IntPassImmColumn), Me.dtIMP_072.IntPassImmColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property IntMoraPassSocBen() As Decimal
            Get
                Return GetFieldDec(Me(Me.dtIMP_072.IntMoraPassSocBenColumn), Me.dtIMP_072.IntMoraPassSocBenColumn.ColumnName, False)
            End Get
            Set
                SetField(Of Decimal)(Me(Me.dtIMP_072.IntMoraPassSocBenColumn), value, Me.dtIMP_072.IntMoraPassSocBenColumn.ColumnName)
            End Set
        End Property


        Public ReadOnly Property IntMoraPassSocBen(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dtIMP_072.IntMoraPassSocBenColumn), Me.dtIMP_072.IntMoraPassSocBenColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property IntMoraPassSocSci() As Decimal
            Get
                Return GetFieldDec(Me(Me.dtIMP_072.IntMoraPassSocSciColumn), Me.dtIMP_072.IntMoraPassSocSciColumn.ColumnName, False)
            End Get
            Set
                SetField(Of Decimal)(Me(Me.dtIMP_072.IntMoraPassSocSciColumn), value, Me.dtIMP_072.IntMoraPassSocSciColumn.ColumnName)
            End Set
        End Property


        Public ReadOnly Property IntMoraPassSocSci(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dtIMP_072.IntMoraPassSocSciColumn), Me.dtIMP_072.IntMoraPassSocSciColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' This total lives in bridator own column. No setter in this row adds up the interest amounts
        ''' above. Changing IntPassFinSott, IntPassCanLeasing, IntPassImm or the late-payment
        ''' interest amounts leaves it as it was until a caller writes it explicitly.
        ''' </summary>
        Public Property TotaleDetFinPass() As Decimal
            Get
                Return GetFieldDec(Me(Me.dtIMP_072.TotaleDetFinPassColumn), Me.dtIMP_072.TotaleDetFinPassColumn.ColumnName, False)
            End Get
            Set
                SetField(Of Decimal)(Me(Me.dtIMP_072.TotaleDetFinPassColumn), value, Me.dtIMP_072.TotaleDetFinPassColumn.ColumnName)
            End Set
        End Property


        Public ReadOnly Property TotaleDetFinPass(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dtIMP_072.TotaleDetFinPassColumn), Me.dtIMP_072.TotaleDetFinPassColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' This is stored separately, like TotaleDetFinPass. Nothing here derives it from other
        ''' columns or keeps it in step with them.
        ''' </summary>
        Public Property TotOneriPass() As Decimal
            Get
                Return GetFieldDec(Me(Me.dtIMP_072.TotOneriPassColumn), Me.dtIMP_072.TotOneriPassColumn.ColumnName, False)
            End Get
            Set
                SetField(Of Decimal)(Me(Me.dtIMP_072.TotOneriPassColumn), value, Me.dtIMP_072.TotOneriPassColumn.ColumnName)
            End Set
        End Property


        Public ReadOnly Property TotOneriPass(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dtIMP_072.TotOneriPassColumn), Me.dtIMP_072.TotOneriPassColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' Each CreIscr amount is an independent column. No property here sums them or checks one
        ''' against another, so writing one never changes the others.
        ''' </summary>
        Public Property CreIscrImm() As Decimal
            Get
                Return GetFieldDec(Me(Me.dtIMP_072.CreIscrImmColumn), Me.dtIMP_072.CreIscrImmColumn.ColumnName, False)
            End Get
            Set
                SetField(Of Decimal)(Me(Me.dtIMP_072.CreIscrImmColumn), value, Me.dtIMP_072.CreIscrImmColumn.ColumnName)
            End Set
        End Property


        Public ReadOnly Property CreIscrImm(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dtIMP_072.CreIscrImmColumn), Me.dtIMP_072.CreIscrImmColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property CreIscrImpCont() As Decimal
            Get
                Return GetFieldDec(Me(Me.dtIMP_072.CreIscrImpContColumn), Me.dtIMP_072.CreIscrImpContColumn.ColumnName, False)
            End Get
            Set
                SetField(Of Decimal)(Me(Me.dtIMP_072.CreIscrImpContColumn), value, Me.dtIMP_072.CreIscrImpContColumn.ColumnName)
            End Set
        End Property


        Public ReadOnly Property CreIscrImpCont(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dtIMP_072.CreIscrImpContColumn), Me.dtIMP_072.CreIscrImpContColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property CreIscrImpColl() As Decimal
            Get
                Return GetFieldDec(Me(Me.dtIMP_072.CreIscrImpCollColumn), Me.dtIMP_072.CreIscrImpCollColumn.ColumnName, False)
            End Get
            Set
                SetField(Of Decimal)(Me(Me.dtIMP_072.CreIscrImpCollColumn), value, Me.dtIMP_072.CreIscrImpCollColumn.ColumnName)
            End Set
        End Property


        Public ReadOnly Property CreIscrImpColl(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dtIMP_072.CreIscrImpCollColumn), Me.dtIMP_072.CreIscrImpCollColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property CreIscrImpControl() As Decimal
            Get
                Return GetFieldDec(Me(Me.dtIMP_072.CreIscrImpControlColumn), Me.dtIMP_072.CreIscrImpControlColumn.ColumnName, False)
            End Get
            Set
                SetField(Of Decimal)(Me(Me.dtIMP_072.CreIscrImpControlColumn), value, Me.dtIMP_072.CreIscrImpControlColumn.ColumnName)
            End Set
        End Property


        Public ReadOnly Property CreIscrImpControl(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dtIMP_072.CreIscrImpControlColumn), Me.dtIMP_072.CreIscrImpControlColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property CreIscrImpSott() As Decimal
            Get
                Return GetFieldDec(Me(Me.dtIMP_072.CreIscrImpSottColumn), Me.dtIMP_072.CreIscrImpSottColumn.ColumnName, False)
            End Get
            Set
                SetField(Of Decimal)(Me(Me.dtIMP_072.CreIscrImpSottColumn), value, Me.dtIMP_072.CreIscrImpSottColumn.ColumnName)
            End Set
        End Property


        Public ReadOnly Property CreIscrImpSott(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dtIMP_072.CreIscrImpSottColumn), Me.dtIMP_072.CreIscrImpSottColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property CreIscrAltri() As Decimal
            Get
                Return GetFieldDec(Me(Me.dtIMP_072.CreIscrAltriColumn), Me.dtIMP_072.CreIscrAltriColumn.ColumnName, False)
            End Get
            Set
                SetField(Of Decimal)(Me(Me.dtIMP_072.CreIscrAltriColumn), value, Me.dtIMP_072.CreIscrAltriColumn.ColumnName)
            End Set
        End Property


        Public ReadOnly Property CreIscrAltri(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dtIMP_072.CreIscrAltriColumn), Me.dtIMP_072.CreIscrAltriColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' The two TitIscr amounts follow the same rule as the CreIscr group: separate columns with
        ''' no cross-check in this row.
        ''' </summary>
        Public Property TitIscrImp() As Decimal
            Get
                Return GetFieldDec(Me(Me.dtIMP_072.TitIscrImpColumn), Me.dtIMP_072.TitIscrImpColumn.ColumnName, False)
            End Get
            Set
                SetField(Of Decimal)(Me(Me.dtIMP_072.TitIscrImpColumn), value, Me.dtIMP_072.TitIscrImpColumn.ColumnName)
            End Set
        End Property


        Public ReadOnly Property TitIscrImp(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dtIMP_072.TitIscrImpColumn), Me.dtIMP_072.TitIscrImpColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property TitIscrAttCirc() As Decimal
            Get
                Return GetFieldDec(Me(Me.dtIMP_072.TitIscrAttCircColumn), Me.dtIMP_072.TitIscrAttCircColumn.ColumnName, False)
            End Get
            Set
                SetField(Of Decimal)(Me(Me.dtIMP_072.TitIscrAttCircColumn), value, Me.dtIMP_072.TitIscrAttCircColumn.ColumnName)
            End Set
        End Property


        Public ReadOnly Property TitIscrAttCirc(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dtIMP_072.TitIscrAttCircColumn), Me.dtIMP_072.TitIscrAttCircColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' ProvDiv is kept apart from the ProvDivImp columns that follow. No code in this row ties
        ''' bridator value to them, so updating a breakdown column does not touch ProvDiv.
        ''' </summary>
        Public Property ProvDiv() As Decimal
            Get
                Return GetFieldDec(Me(Me.dtIMP_072.ProvDivColumn), Me.dtIMP_072.ProvDivColumn.ColumnName, False)
            End Get
            Set
                SetField(Of Decimal)(Me(Me.dtIMP_072.ProvDivColumn), value, Me.dtIMP_072.ProvDivColumn.ColumnName)
            End Set
        End Property


        Public ReadOnly Property ProvDiv(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dtIMP_072.ProvDivColumn), Me.dtIMP_072.ProvDivColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ProvDivImpCont() As Decimal
            Get
                Return GetFieldDec(Me(Me.dtIMP_072.ProvDivImpContColumn), Me.dtIMP_072.ProvDivImpContColumn.ColumnName, False)
            End Get
            Set
                SetField(Of Decimal)(Me(Me.dtIMP_072.ProvDivImpContColumn), value, Me.dtIMP_072.ProvDivImpContColumn.ColumnName)
            End Set
        End Property


        Public ReadOnly Property ProvDivImpCont(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dtIMP_072.ProvDivImpContColumn), Me.dtIMP_072.ProvDivImpContColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ProvDivImpColl() As Decimal
            Get
                Return GetFieldDec(Me(Me.dtIMP_072.ProvDivImpCollColumn), Me.dtIMP_072.ProvDivImpCollColumn.ColumnName, False)
            End Get
            Set
                SetField(Of Decimal)(Me(Me.dtIMP_072.ProvDivImpCollColumn), value, Me.dtIMP_072.ProvDivImpCollColumn.ColumnName)
            End Set
        End Property


        Public ReadOnly Property ProvDivImpColl(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dtIMP_072.ProvDivImpCollColumn), Me.dtIMP_072.ProvDivImpCollColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ProvDivImpControl() As Decimal
            Get
                Return GetFieldDec(Me(Me.dtIMP_072.ProvDivImpControlColumn), Me.dtIMP_072.ProvDivImpControlColumn.ColumnName, False)
            End Get
            Set
                SetField(Of Decimal)(Me(Me.dtIMP_072.ProvDivImpControlColumn), value, Me.dtIMP_072.ProvDivImpControlColumn.ColumnName)
            End Set
        End Property


        Public ReadOnly Property ProvDivImpControl(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dtIMP_072.ProvDivImpControlColumn), Me.dtIMP_072.ProvDivImpControlColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property ProvDivImpSott() As Decimal
            Get
                Return GetFieldDec(Me(Me.dtIMP_072.ProvDivImpSottColumn), Me.dtIMP_072.ProvDivImpSottColumn.ColumnName, False)
            End Get
            Set
                SetField(Of Decimal)(Me(Me.dtIMP_072.ProvDivImpSottColumn), value, Me.dtIMP_072.ProvDivImpSottColumn.ColumnName)
            End Set
        End Property


        Public ReadOnly Property ProvDivImpSott(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dtIMP_072.ProvDivImpSottColumn), Me.dtIMP_072.ProvDivImpSottColumn.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' This is the last field of the section. A new amount column needs the same pair: a
        ''' read/write property passing False, and a read-only overload passing bolNegative, both
        ''' bound to the same column through dtIMP_072.
        ''' </summary>
        Public Property ProvDivImpAltri() As Decimal
            Get
                Return GetFieldDec(Me(Me.dtIMP_072.ProvDivImpAltriColumn), Me.dtIMP_072.ProvDivImpAltriColumn.ColumnName, False)
            End Get
            Set
                SetField(Of Decimal)(Me(Me.dtIMP_072.ProvDivImpAltriColumn), value, Me.dtIMP_072.ProvDivImpAltriColumn.ColumnName)
            End Set
        End Property


        Public ReadOnly Property ProvDivImpAltri(ByVal bolNegative As Boolean) As Decimal
            Get
                Return GetFieldDec(Me(Me.dtIMP_072.ProvDivImpAltriColumn), Me.dtIMP_072.ProvDivImpAltriColumn.ColumnName, bolNegative)
            End Get
        End Property
    End Class

End Class

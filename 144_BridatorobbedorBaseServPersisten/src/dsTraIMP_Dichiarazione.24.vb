Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class dsTraIMP_Dichiarazione
    Inherits DataSetBase

    Partial Public Class _IMP_044Row
        Inherits DataRowBase


        ''' <summary>
        ''' Numeric columns are exposed as Long when read and when written. The row cell is
        ''' addressed by bridator DataColumn, and the column name is passed alongside it.
        ''' </summary>
        Public Property ContrNoRateizz() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtIMP_044.ContrNoRateizzColumn), Me.dtIMP_044.ContrNoRateizzColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                ' No check is made here before SetField, so any Long the caller supplies is handed
                ' on as is.
                MyBase.SetField(Me(Me.dtIMP_044.ContrNoRateizzColumn), value, Me.dtIMP_044.ContrNoRateizzColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Each numeric column has a read-only overload like this beside bridator read/write property.
        ''' It reads the same column and passes the caller's bolNegative to GetFieldlong, while the
        ''' plain getter always passes False. Writing is possible only through the parameterless
        ''' property.
        ''' </summary>
        Public ReadOnly Property ContrNoRateizz(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtIMP_044.ContrNoRateizzColumn), Me.dtIMP_044.ContrNoRateizzColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property ContrAut_daAltA() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtIMP_044.ContrAut_daAltAColumn), Me.dtIMP_044.ContrAut_daAltAColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Me(Me.dtIMP_044.ContrAut_daAltAColumn), value, Me.dtIMP_044.ContrAut_daAltAColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ContrAut_daAltA(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtIMP_044.ContrAut_daAltAColumn), Me.dtIMP_044.ContrAut_daAltAColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property CompAmmArt95c5() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtIMP_044.CompAmmArt95c5Column), Me.dtIMP_044.CompAmmArt95c5Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Me(Me.dtIMP_044.CompAmmArt95c5Column), value, Me.dtIMP_044.CompAmmArt95c5Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property CompAmmArt95c5(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtIMP_044.CompAmmArt95c5Column), Me.dtIMP_044.CompAmmArt95c5Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property CompNoSoci() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtIMP_044.CompNoSociColumn), Me.dtIMP_044.CompNoSociColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Me(Me.dtIMP_044.CompNoSociColumn), value, Me.dtIMP_044.CompNoSociColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property CompNoSoci(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtIMP_044.CompNoSociColumn), Me.dtIMP_044.CompNoSociColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property CompProf() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtIMP_044.CompProfColumn), Me.dtIMP_044.CompProfColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Me(Me.dtIMP_044.CompProfColumn), value, Me.dtIMP_044.CompProfColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property CompProf(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtIMP_044.CompProfColumn), Me.dtIMP_044.CompProfColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property CompCoCoCo() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtIMP_044.CompCoCoCoColumn), Me.dtIMP_044.CompCoCoCoColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Me(Me.dtIMP_044.CompCoCoCoColumn), value, Me.dtIMP_044.CompCoCoCoColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property CompCoCoCo(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtIMP_044.CompCoCoCoColumn), Me.dtIMP_044.CompCoCoCoColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property SpesePiuEs() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtIMP_044.SpesePiuEsColumn), Me.dtIMP_044.SpesePiuEsColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Me(Me.dtIMP_044.SpesePiuEsColumn), value, Me.dtIMP_044.SpesePiuEsColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property SpesePiuEs(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtIMP_044.SpesePiuEsColumn), Me.dtIMP_044.SpesePiuEsColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property SpManutComp() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtIMP_044.SpManutCompColumn), Me.dtIMP_044.SpManutCompColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Me(Me.dtIMP_044.SpManutCompColumn), value, Me.dtIMP_044.SpManutCompColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property SpManutComp(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtIMP_044.SpManutCompColumn), Me.dtIMP_044.SpManutCompColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property PlusvRat_c1() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtIMP_044.PlusvRat_c1Column), Me.dtIMP_044.PlusvRat_c1Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Me(Me.dtIMP_044.PlusvRat_c1Column), value, Me.dtIMP_044.PlusvRat_c1Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property PlusvRat_c1(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtIMP_044.PlusvRat_c1Column), Me.dtIMP_044.PlusvRat_c1Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property PlusvRat_c2() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtIMP_044.PlusvRat_c2Column), Me.dtIMP_044.PlusvRat_c2Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Me(Me.dtIMP_044.PlusvRat_c2Column), value, Me.dtIMP_044.PlusvRat_c2Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property PlusvRat_c2(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtIMP_044.PlusvRat_c2Column), Me.dtIMP_044.PlusvRat_c2Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property QuotaPlusv_c1() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtIMP_044.QuotaPlusv_c1Column), Me.dtIMP_044.QuotaPlusv_c1Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Me(Me.dtIMP_044.QuotaPlusv_c1Column), value, Me.dtIMP_044.QuotaPlusv_c1Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property QuotaPlusv_c1(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtIMP_044.QuotaPlusv_c1Column), Me.dtIMP_044.QuotaPlusv_c1Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property QuotaPlusv_c2() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtIMP_044.QuotaPlusv_c2Column), Me.dtIMP_044.QuotaPlusv_c2Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Me(Me.dtIMP_044.QuotaPlusv_c2Column), value, Me.dtIMP_044.QuotaPlusv_c2Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property QuotaPlusv_c2(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtIMP_044.QuotaPlusv_c2Column), Me.dtIMP_044.QuotaPlusv_c2Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property ContrRat_c1() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtIMP_044.ContrRat_c1Column), Me.dtIMP_044.ContrRat_c1Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Me(Me.dtIMP_044.ContrRat_c1Column), value, Me.dtIMP_044.ContrRat_c1Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property ContrRat_c1(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtIMP_044.ContrRat_c1Column), Me.dtIMP_044.ContrRat_c1Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property QuotaContr_c2() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtIMP_044.QuotaContr_c2Column), Me.dtIMP_044.QuotaContr_c2Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Me(Me.dtIMP_044.QuotaContr_c2Column), value, Me.dtIMP_044.QuotaContr_c2Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property QuotaContr_c2(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtIMP_044.QuotaContr_c2Column), Me.dtIMP_044.QuotaContr_c2Column.ColumnName, bolNegative)
            End Get
        End Property
        ''' <summary>
        ''' ForzaQuadro is read as a String with no bolNegative flag and no overload, and bridator setter
        ''' passes the value to SetField without any check.
        ''' </summary>
        Public Property ForzaQuadro() As String
            Get
                Return MyBase.GetFieldString(Me(Me.dtIMP_044.ForzaQuadroColumn), Me.dtIMP_044.ForzaQuadroColumn.ColumnName)
            End Get
            Set(ByVal value As String)
                MyBase.SetField(Me(Me.dtIMP_044.ForzaQuadroColumn), value, Me.dtIMP_044.ForzaQuadroColumn.ColumnName)
            End Set
        End Property
        ''' <summary>
        ''' Calc_G is the only accessor in this row that checks bridator value before storing it. Every
        ''' other setter hands the value straight to SetField.
        ''' </summary>
        Public Property Calc_G() As Short
            Get
                ' Calc_G has no bolNegative overload; it is read as a Short through GetFieldShort.
                Return MyBase.GetFieldShort(Me(Me.dtIMP_044.Calc_GColumn), Me.dtIMP_044.Calc_GColumn.ColumnName)
            End Get
            Set(ByVal value As Short)
                ' Only 0 and 1 pass. A Short's text holds only digits and an optional minus sign,
                ' so it can never equal "|", "0|", "|1" or "0|1". For example, 10 gives "10" and
                ' -1 gives "-1", and neither is found in "0|1", so both are rejected.
                If Not "0|1".Contains(value.ToString) Then
                    ' The message box is modal, so the setter waits here until the user closes it.
                    ' Code that sets Calc_G with no user present should pass only 0 or 1.
                    MsgBox(String.Format("Il valore {0} non e' un valore ammesso nel combo associato alla colonna Calc_G della tabella IMP_044", value.ToString))
                    ' A rejected value leaves the column as it was and raises no error. The caller
                    ' cannot tell from this setter that bridator value was dropped; only the message
                    ' box reports it.
                    Exit Property
                End If
                MyBase.SetField(Me(Me.dtIMP_044.Calc_GColumn), value, Me.dtIMP_044.Calc_GColumn.ColumnName)
            End Set
        End Property
        Public Property RicArt85_c2() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtIMP_044.RicArt85_c2Column), Me.dtIMP_044.RicArt85_c2Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Me(Me.dtIMP_044.RicArt85_c2Column), value, Me.dtIMP_044.RicArt85_c2Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property RicArt85_c2(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtIMP_044.RicArt85_c2Column), Me.dtIMP_044.RicArt85_c2Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property AltriRicavi() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtIMP_044.AltriRicaviColumn), Me.dtIMP_044.AltriRicaviColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Me(Me.dtIMP_044.AltriRicaviColumn), value, Me.dtIMP_044.AltriRicaviColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property AltriRicavi(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtIMP_044.AltriRicaviColumn), Me.dtIMP_044.AltriRicaviColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property EsistInizialiArt92() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtIMP_044.EsistInizialiArt92Column), Me.dtIMP_044.EsistInizialiArt92Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Me(Me.dtIMP_044.EsistInizialiArt92Column), value, Me.dtIMP_044.EsistInizialiArt92Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property EsistInizialiArt92(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtIMP_044.EsistInizialiArt92Column), Me.dtIMP_044.EsistInizialiArt92Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property EsistInizialiArt93() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtIMP_044.EsistInizialiArt93Column), Me.dtIMP_044.EsistInizialiArt93Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Me(Me.dtIMP_044.EsistInizialiArt93Column), value, Me.dtIMP_044.EsistInizialiArt93Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property EsistInizialiArt93(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtIMP_044.EsistInizialiArt93Column), Me.dtIMP_044.EsistInizialiArt93Column.ColumnName, bolNegative)
            End Get
        End Property
        Public Property CostiMatPrime() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtIMP_044.CostiMatPrimeColumn), Me.dtIMP_044.CostiMatPrimeColumn.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Me(Me.dtIMP_044.CostiMatPrimeColumn), value, Me.dtIMP_044.CostiMatPrimeColumn.ColumnName)
            End Set
        End Property
        Public ReadOnly Property CostiMatPrime(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtIMP_044.CostiMatPrimeColumn), Me.dtIMP_044.CostiMatPrimeColumn.ColumnName, bolNegative)
            End Get
        End Property
        Public Property SpeRappDed100() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtIMP_044.SpeRappDed100Column), Me.dtIMP_044.SpeRappDed100Column.ColumnName, False)
            End Get
            Set(ByVal value As Long)
                MyBase.SetField(Me(Me.dtIMP_044.SpeRappDed100Column), value, Me.dtIMP_044.SpeRappDed100Column.ColumnName)
            End Set
        End Property
        Public ReadOnly Property SpeRappDed100(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dtIMP_044.SpeRappDed100Column), Me.dtIMP_044.SpeRappDed100Column.ColumnName, bolNegative)
            End Get
        End Property
    End Class
End Class

Option Strict Off
Option Explicit On

Imports System.ComponentModel
Imports System.Data.SqlClient
Imports System.Xml.XPath
Imports System.Xml.Schema

Imports Bridator.Framework.Base.Serv_DefBase
Imports Bridator.Framework.Base.Serv_DefBase.BRIDATORException
Imports Bridator.Framework.Base.Serv_DefBase.CommandValues
Imports Bridator.Framework.Base.Serv_DefBase.DALayerAccess


Partial Class ds750_185
    Inherits Bridator.Framework.Base.Serv_DefBase.DataSetBase

    Partial Class _750_185Row
        Inherits Bridator.Framework.Base.Serv_DefBase.DataRowBase

        Public Property QuotaN16c1() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.QuotaN16c1Column), Me.dt750_185.QuotaN16c1Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_185.QuotaN16c1Column), value, Me.dt750_185.QuotaN16c1Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' restituisce il valore specificando se deve considerare negativo il dato (dato senza considerare il flag S/N presente in Colonna+1)
        ''' </summary>
        ''' <param name="bolNegative">contiene true se desidero il valore negativo </param>
        Public ReadOnly Property QuotaN16c1(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.QuotaN16c1Column), Me.dt750_185.QuotaN16c1Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property QuotaN17MutuiAgr() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.QuotaN17MutuiAgrColumn), Me.dt750_185.QuotaN17MutuiAgrColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_185.QuotaN17MutuiAgrColumn), value, Me.dt750_185.QuotaN17MutuiAgrColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' restituisce il valore specificando se deve considerare negativo il dato (dato senza considerare il flag S/N presente in Colonna+1)
        ''' </summary>
        ''' <param name="bolNegative">contiene true se desidero il valore negativo </param>
        Public ReadOnly Property QuotaN17MutuiAgr(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.QuotaN17MutuiAgrColumn), Me.dt750_185.QuotaN17MutuiAgrColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property QuotaN17MutuiImm() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.QuotaN17MutuiImmColumn), Me.dt750_185.QuotaN17MutuiImmColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_185.QuotaN17MutuiImmColumn), value, Me.dt750_185.QuotaN17MutuiImmColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' restituisce il valore specificando se deve considerare negativo il dato (dato senza considerare il flag S/N presente in Colonna+1)
        ''' </summary>
        ''' <param name="bolNegative">contiene true se desidero il valore negativo </param>
        Public ReadOnly Property QuotaN17MutuiImm(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.QuotaN17MutuiImmColumn), Me.dt750_185.QuotaN17MutuiImmColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property QuotaN17MutuiMan() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.QuotaN17MutuiManColumn), Me.dt750_185.QuotaN17MutuiManColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_185.QuotaN17MutuiManColumn), value, Me.dt750_185.QuotaN17MutuiManColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' restituisce il valore specificando se deve considerare negativo il dato (dato senza considerare il flag S/N presente in Colonna+1)
        ''' </summary>
        ''' <param name="bolNegative">contiene true se desidero il valore negativo </param>
        Public ReadOnly Property QuotaN17MutuiMan(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.QuotaN17MutuiManColumn), Me.dt750_185.QuotaN17MutuiManColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property QuotaN17ErogCalamStr() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.QuotaN17ErogCalamStrColumn), Me.dt750_185.QuotaN17ErogCalamStrColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_185.QuotaN17ErogCalamStrColumn), value, Me.dt750_185.QuotaN17ErogCalamStrColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' restituisce il valore specificando se deve considerare negativo il dato (dato senza considerare il flag S/N presente in Colonna+1)
        ''' </summary>
        ''' <param name="bolNegative">contiene true se desidero il valore negativo </param>
        Public ReadOnly Property QuotaN17ErogCalamStr(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.QuotaN17ErogCalamStrColumn), Me.dt750_185.QuotaN17ErogCalamStrColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property QuotaN17Spese() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.QuotaN17SpeseColumn), Me.dt750_185.QuotaN17SpeseColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_185.QuotaN17SpeseColumn), value, Me.dt750_185.QuotaN17SpeseColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' restituisce il valore specificando se deve considerare negativo il dato (dato senza considerare il flag S/N presente in Colonna+1)
        ''' </summary>
        ''' <param name="bolNegative">contiene true se desidero il valore negativo </param>
        Public ReadOnly Property QuotaN17Spese(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.QuotaN17SpeseColumn), Me.dt750_185.QuotaN17SpeseColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property QuotaN17ErogStudio() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.QuotaN17ErogStudioColumn), Me.dt750_185.QuotaN17ErogStudioColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_185.QuotaN17ErogStudioColumn), value, Me.dt750_185.QuotaN17ErogStudioColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' restituisce il valore specificando se deve considerare negativo il dato (dato senza considerare il flag S/N presente in Colonna+1)
        ''' </summary>
        ''' <param name="bolNegative">contiene true se desidero il valore negativo </param>
        Public ReadOnly Property QuotaN17ErogStudio(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.QuotaN17ErogStudioColumn), Me.dt750_185.QuotaN17ErogStudioColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property QuotaN17ErogSpett() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.QuotaN17ErogSpettColumn), Me.dt750_185.QuotaN17ErogSpettColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_185.QuotaN17ErogSpettColumn), value, Me.dt750_185.QuotaN17ErogSpettColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' restituisce il valore specificando se deve considerare negativo il dato (dato senza considerare il flag S/N presente in Colonna+1)
        ''' </summary>
        ''' <param name="bolNegative">contiene true se desidero il valore negativo </param>
        Public ReadOnly Property QuotaN17ErogSpett(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.QuotaN17ErogSpettColumn), Me.dt750_185.QuotaN17ErogSpettColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property QuotaN17ErogMusic() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.QuotaN17ErogMusicColumn), Me.dt750_185.QuotaN17ErogMusicColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_185.QuotaN17ErogMusicColumn), value, Me.dt750_185.QuotaN17ErogMusicColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' restituisce il valore specificando se deve considerare negativo il dato (dato senza considerare il flag S/N presente in Colonna+1)
        ''' </summary>
        ''' <param name="bolNegative">contiene true se desidero il valore negativo </param>
        Public ReadOnly Property QuotaN17ErogMusic(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.QuotaN17ErogMusicColumn), Me.dt750_185.QuotaN17ErogMusicColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property QuotaN17ErogSocc() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.QuotaN17ErogSoccColumn), Me.dt750_185.QuotaN17ErogSoccColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_185.QuotaN17ErogSoccColumn), value, Me.dt750_185.QuotaN17ErogSoccColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' restituisce il valore specificando se deve considerare negativo il dato (dato senza considerare il flag S/N presente in Colonna+1)
        ''' </summary>
        ''' <param name="bolNegative">contiene true se desidero il valore negativo </param>
        Public ReadOnly Property QuotaN17ErogSocc(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.QuotaN17ErogSoccColumn), Me.dt750_185.QuotaN17ErogSoccColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property QuotaN17ErogVenezia() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.QuotaN17ErogVeneziaColumn), Me.dt750_185.QuotaN17ErogVeneziaColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_185.QuotaN17ErogVeneziaColumn), value, Me.dt750_185.QuotaN17ErogVeneziaColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' restituisce il valore specificando se deve considerare negativo il dato (dato senza considerare il flag S/N presente in Colonna+1)
        ''' </summary>
        ''' <param name="bolNegative">contiene true se desidero il valore negativo </param>
        Public ReadOnly Property QuotaN17ErogVenezia(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.QuotaN17ErogVeneziaColumn), Me.dt750_185.QuotaN17ErogVeneziaColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property QuotaN17AltriOneri() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.QuotaN17AltriOneriColumn), Me.dt750_185.QuotaN17AltriOneriColumn.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_185.QuotaN17AltriOneriColumn), value, Me.dt750_185.QuotaN17AltriOneriColumn.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' restituisce il valore specificando se deve considerare negativo il dato (dato senza considerare il flag S/N presente in Colonna+1)
        ''' </summary>
        ''' <param name="bolNegative">contiene true se desidero il valore negativo </param>
        Public ReadOnly Property QuotaN17AltriOneri(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.QuotaN17AltriOneriColumn), Me.dt750_185.QuotaN17AltriOneriColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property QuotaN17c10() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.QuotaN17c10Column), Me.dt750_185.QuotaN17c10Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_185.QuotaN17c10Column), value, Me.dt750_185.QuotaN17c10Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' restituisce il valore specificando se deve considerare negativo il dato (dato senza considerare il flag S/N presente in Colonna+1)
        ''' </summary>
        ''' <param name="bolNegative">contiene true se desidero il valore negativo </param>
        Public ReadOnly Property QuotaN17c10(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.QuotaN17c10Column), Me.dt750_185.QuotaN17c10Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property QuotaN17c11Tipo1() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.QuotaN17c11Tipo1Column), Me.dt750_185.QuotaN17c11Tipo1Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_185.QuotaN17c11Tipo1Column), value, Me.dt750_185.QuotaN17c11Tipo1Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' restituisce il valore specificando se deve considerare negativo il dato (dato senza considerare il flag S/N presente in Colonna+1)
        ''' </summary>
        ''' <param name="bolNegative">contiene true se desidero il valore negativo </param>
        Public ReadOnly Property QuotaN17c11Tipo1(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.QuotaN17c11Tipo1Column), Me.dt750_185.QuotaN17c11Tipo1Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property QuotaN17c11Tipo2() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.QuotaN17c11Tipo2Column), Me.dt750_185.QuotaN17c11Tipo2Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_185.QuotaN17c11Tipo2Column), value, Me.dt750_185.QuotaN17c11Tipo2Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' restituisce il valore specificando se deve considerare negativo il dato (dato senza considerare il flag S/N presente in Colonna+1)
        ''' </summary>
        ''' <param name="bolNegative">contiene true se desidero il valore negativo </param>
        Public ReadOnly Property QuotaN17c11Tipo2(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.QuotaN17c11Tipo2Column), Me.dt750_185.QuotaN17c11Tipo2Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property QuotaN17c11Tipo3() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.QuotaN17c11Tipo3Column), Me.dt750_185.QuotaN17c11Tipo3Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_185.QuotaN17c11Tipo3Column), value, Me.dt750_185.QuotaN17c11Tipo3Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' restituisce il valore specificando se deve considerare negativo il dato (dato senza considerare il flag S/N presente in Colonna+1)
        ''' </summary>
        ''' <param name="bolNegative">contiene true se desidero il valore negativo </param>
        Public ReadOnly Property QuotaN17c11Tipo3(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.QuotaN17c11Tipo3Column), Me.dt750_185.QuotaN17c11Tipo3Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property QuotaN17c12Tipo1() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.QuotaN17c12Tipo1Column), Me.dt750_185.QuotaN17c12Tipo1Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_185.QuotaN17c12Tipo1Column), value, Me.dt750_185.QuotaN17c12Tipo1Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' restituisce il valore specificando se deve considerare negativo il dato (dato senza considerare il flag S/N presente in Colonna+1)
        ''' </summary>
        ''' <param name="bolNegative">contiene true se desidero il valore negativo </param>
        Public ReadOnly Property QuotaN17c12Tipo1(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.QuotaN17c12Tipo1Column), Me.dt750_185.QuotaN17c12Tipo1Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property QuotaN17c12Tipo2() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.QuotaN17c12Tipo2Column), Me.dt750_185.QuotaN17c12Tipo2Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_185.QuotaN17c12Tipo2Column), value, Me.dt750_185.QuotaN17c12Tipo2Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' restituisce il valore specificando se deve considerare negativo il dato (dato senza considerare il flag S/N presente in Colonna+1)
        ''' </summary>
        ''' <param name="bolNegative">contiene true se desidero il valore negativo </param>
        Public ReadOnly Property QuotaN17c12Tipo2(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.QuotaN17c12Tipo2Column), Me.dt750_185.QuotaN17c12Tipo2Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property QuotaN17c12Tipo3() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.QuotaN17c12Tipo3Column), Me.dt750_185.QuotaN17c12Tipo3Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_185.QuotaN17c12Tipo3Column), value, Me.dt750_185.QuotaN17c12Tipo3Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' restituisce il valore specificando se deve considerare negativo il dato (dato senza considerare il flag S/N presente in Colonna+1)
        ''' </summary>
        ''' <param name="bolNegative">contiene true se desidero il valore negativo </param>
        Public ReadOnly Property QuotaN17c12Tipo3(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.QuotaN17c12Tipo3Column), Me.dt750_185.QuotaN17c12Tipo3Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property QuotaN17c13Tipo1() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.QuotaN17c13Tipo1Column), Me.dt750_185.QuotaN17c13Tipo1Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_185.QuotaN17c13Tipo1Column), value, Me.dt750_185.QuotaN17c13Tipo1Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' restituisce il valore specificando se deve considerare negativo il dato (dato senza considerare il flag S/N presente in Colonna+1)
        ''' </summary>
        ''' <param name="bolNegative">contiene true se desidero il valore negativo </param>
        Public ReadOnly Property QuotaN17c13Tipo1(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.QuotaN17c13Tipo1Column), Me.dt750_185.QuotaN17c13Tipo1Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property QuotaN17c13Tipo2() As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.QuotaN17c13Tipo2Column), Me.dt750_185.QuotaN17c13Tipo2Column.ColumnName, False)
            End Get
            Set
                MyBase.SetField(Me(Me.dt750_185.QuotaN17c13Tipo2Column), value, Me.dt750_185.QuotaN17c13Tipo2Column.ColumnName)
            End Set
        End Property

        ''' <summary>
        ''' restituisce il valore specificando se deve considerare negativo il dato (dato senza considerare il flag S/N presente in Colonna+1)
        ''' </summary>
        ''' <param name="bolNegative">contiene true se desidero il valore negativo </param>
        Public ReadOnly Property QuotaN17c13Tipo2(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldlong(Me(Me.dt750_185.QuotaN17c13Tipo2Column), Me.dt750_185.QuotaN17c13Tipo2Column.ColumnName, bolNegative)
            End Get
        End Property

    End Class

End Class

Option Strict Off
Option Explicit On

Imports System
Imports System.Data
Imports System.Xml.Serialization
Imports Bridator.Framework.Base.Serv_DefBase

Partial Public Class dsTraBIL_Dichiarazione
    Inherits DataSetBase

    Partial Public Class _BIL_005Row
        Inherits DataRowBase

        '	*	  
        '	*	  SELECT line de livello pari a 5 presenta le seguenti
        '	*	  scelte
        '	*	 01 - 005-LINE-LEV5-C                      X(20).
        '	*	 02 - 005-TOT-GEN.                      
        '	*	    03 - 005-TOT-200-GEN.
        '	*	       04 - 005-TOT-200-GEN-D             S9(17).
        '	*	       04 - 005-TOT-200-GEN-E             S9(17).
        '	*	    03 - 005-TOT-300-GEN.
        '	*	       04 - 005-TOT-300-GEN-D             S9(17).
        '	*	       04 - 005-TOT-300-GEN-E             S9(17).
        '	*	    03 - 005-TOT-400-GEN.
        '	*	       04 - 005-TOT-400-GEN-D             S9(17).
        '	*	       04 - 005-TOT-400-GEN-E             S9(17).
        '	*	    03 - 005-TOT-500-GEN.
        '	*	       04 - 005-TOT-500-GEN-D             S9(17).
        '	*	       04 - 005-TOT-500-GEN-E             S9(17).
        '	*	 01 - 005-LINE-LEV5.
        '	*	    02 - 005-LINE-LEV5-C                      X(30).
        '	*	    02 redefines            05-CLAUSOLE-LOCAZIONE.
        '	*	       03 005-INTRO-LOCAZIONE             X(70).
        '	*	       03 005-FILLER13                    S9(17).
        '	*	       03 005-FILLER14                    S9(17).
        '	*	       03 005-FILLER15                    S9(17).
        '	*	       03 005-FILLER16                    S9(17).
        '	*	       03 005-FILLER17                    S9(17).
        '	*	       03 005-6BL-AMMO                    S9(17).
        '	*	       03 005-FILLER19                    S9(17).
        '	*	       03 005-FILLER20                    S9(17).
        '	*	       03 005-FILLER21                    S9(17).
        '	*	       03 005-FILLER22                    S9(17).
        '	*	       03 005-FILLER23                    S9(17).
        '	*	       03 005-FILLER24                    S9(17).
        '	*	       03 005-FILLER25                    S9(17).
        '	*	       03 005-FILLER26                    S9(17).
        '	*	       03 005-FILLER27                    S9(17).
        '	*	       03 005-FILLER28                    S9(17).
        '	*	       03 005-FILLER29                    S9(17).
        '	*	       03 005-FILLER30                    S9(17).
        '	*	       03 005-FILLER31                    S9(17).
        '	*	       03 005-FILLER32                    S9(17).
        '	*	       03 005-FILLER33                    S9(15)V9(02).
        '	*	       03 005-FILLER34                    S9(04).
        '	*	       03 005-FILLER35                    S9(17).
        '	*	       03 005-FILLER36                    S9(17).
        '	*	       03 005-FILLER37                    S9(17).
        '	*	       03 005-FILLER38                    S9(17).
        '	*	       03 005-FILLER39                    S9(17).
        '	*	       03 005-FILLER40                    S9(17).
        '	*	       03 005-FILLER41                    S9(17).
        '	*	       03 005-FILLER42                    S9(17).
        '	*	       03 005-FILLER43                    S9(17).
        '	*	       03 005-FILLER44                    S9(17).
        '	*	       03 005-FILLER45                    S9(17).
        '	*	       03 005-FILLER46                    S9(17).
        '	*	       03 005-FILLER47                    S9(15)V9(02).
        '	*	       03 005-FILLER48                    S9(04).
        '	*	       03 005-FILLER49                    S9(17).
        '	*	       03 005-FILLER50                    S9(17).
        '	*	       03 005-FILLER51                    S9(17).
        '	*	       03 005-FILLER52                    S9(17).
        '	*	       03 005-FILLER53                    S9(17).
        '	*	       03 005-FILLER54                    S9(17).
        '	*	       03 005-FILLER55                    S9(17).
        '	*	       03 005-FILLER56                    S9(17).
        '	*	       03 005-FILLER57                    S9(17).
        '	*	       03 005-FILLER58                    S9(17).
        '	*	       03 005-FILLER59                    S9(17).
        '	*	       03 005-FILLER60                    S9(17).
        '	*	       03 005-FILLER61                    S9(17).
        '	*	       03 005-FILLER62                    S9(17).
        '	*	       03 005-FILLER63                    S9(15)V9(02).
        '	*	       03 005-FILLER64                    S9(04).
        '	*	       03 005-FILLER65                    S9(17).
        '	*	       03 005-FILLER56                    S9(17).
        '	*	       03 005-FILLER57                    S9(17).
        '	*	       03 005-FILLER57                    S9(17).
        '	*	 usati : p600LineLocazione...
        'Stringa (70) 
        Public Property IntroLocazione() As String
            Get
                ' The layout gives this field as 005-INTRO-LOCAZIONE X(70), the only text field in
                ' the clause redefinition. It is read with GetFieldString, which takes no sign
                ' flag.
                Return MyBase.GetFieldString(MyBase.Item(dtBIL_005.IntroLocazioneColumn), dtBIL_005.IntroLocazioneColumn.ColumnName)
            End Get
            Set(ByVal Value As String)
                ' Writes go through the shared SetField, the same as every numeric field in this
                ' class. No per-field check or conversion is done in this class before the value
                ' reaches the row base.
                MyBase.SetField(MyBase.Item(dtBIL_005.IntroLocazioneColumn), Value, dtBIL_005.IntroLocazioneColumn.ColumnName)
            End Set
        End Property

        '	*	 -- max:   999999999999999999
        Public ReadOnly Property FILLER13(ByVal bolNegative As Boolean) As Long
            Get
                ' The caller's bolNegative is handed to GetFieldLong unchanged. This overload is
                ' read-only, so the sign flag can only affect what a read returns, never what is
                ' stored.
                Return MyBase.GetFieldLong(MyBase.Item(dtBIL_005.FILLER13Column), dtBIL_005.FILLER13Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' This getter performs the same read as FILLER13(False). Code that reads through the
        ''' parameterless form never passes True.
        ''' </summary>
        Public Property FILLER13() As Long
            Get
                ' The documented maximum 999999999999999999 has 18 digits and is below
                ' Long.MaxValue, 9223372036854775807. Every field declared with this maximum
                ' therefore fits in a Long without overflow.
                Return MyBase.GetFieldLong(MyBase.Item(dtBIL_005.FILLER13Column), dtBIL_005.FILLER13Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                ' Writes take no sign flag; only reads through the overload above accept one.
                MyBase.SetField(MyBase.Item(dtBIL_005.FILLER13Column), Value, dtBIL_005.FILLER13Column.ColumnName)
            End Set
        End Property

        '	*	 -- max:   999999999999999999
        Public ReadOnly Property FILLER14(ByVal bolNegative As Boolean) As Long
            Get
                ' FILLER14 through FILLER32 repeat the FILLER13 pattern: a read-only overload that
                ' forwards bolNegative, and a read-write property whose getter passes False.
                Return MyBase.GetFieldLong(MyBase.Item(dtBIL_005.FILLER14Column), dtBIL_005.FILLER14Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property FILLER14() As Long
            Get
                Return MyBase.GetFieldLong(MyBase.Item(dtBIL_005.FILLER14Column), dtBIL_005.FILLER14Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(dtBIL_005.FILLER14Column), Value, dtBIL_005.FILLER14Column.ColumnName)
            End Set
        End Property

        '	*	 -- max:   999999999999999999
        Public ReadOnly Property FILLER15(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldLong(MyBase.Item(dtBIL_005.FILLER15Column), dtBIL_005.FILLER15Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property FILLER15() As Long
            Get
                Return MyBase.GetFieldLong(MyBase.Item(dtBIL_005.FILLER15Column), dtBIL_005.FILLER15Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(dtBIL_005.FILLER15Column), Value, dtBIL_005.FILLER15Column.ColumnName)
            End Set
        End Property

        '	*	 -- max:   999999999999999999
        Public ReadOnly Property FILLER16(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldLong(MyBase.Item(dtBIL_005.FILLER16Column), dtBIL_005.FILLER16Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property FILLER16() As Long
            Get
                Return MyBase.GetFieldLong(MyBase.Item(dtBIL_005.FILLER16Column), dtBIL_005.FILLER16Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(dtBIL_005.FILLER16Column), Value, dtBIL_005.FILLER16Column.ColumnName)
            End Set
        End Property

        '	*	 -- max:   999999999999999999
        Public ReadOnly Property FILLER17(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldLong(MyBase.Item(dtBIL_005.FILLER17Column), dtBIL_005.FILLER17Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property FILLER17() As Long
            Get
                Return MyBase.GetFieldLong(MyBase.Item(dtBIL_005.FILLER17Column), dtBIL_005.FILLER17Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(dtBIL_005.FILLER17Column), Value, dtBIL_005.FILLER17Column.ColumnName)
            End Set
        End Property

        '	*	 -- max:   999999999999999999
        Public ReadOnly Property A6BLAmmo(ByVal bolNegative As Boolean) As Long
            Get
                ' This column stands where 005-6BL-AMMO sits in the layout, between FILLER17 and
                ' FILLER19. The name starts with A because a Visual Basic identifier cannot begin
                ' with a digit.
                Return MyBase.GetFieldLong(MyBase.Item(dtBIL_005.A6BLAmmoColumn), dtBIL_005.A6BLAmmoColumn.ColumnName, bolNegative)
            End Get
        End Property

        Public Property A6BLAmmo() As Long
            Get
                Return MyBase.GetFieldLong(MyBase.Item(dtBIL_005.A6BLAmmoColumn), dtBIL_005.A6BLAmmoColumn.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(dtBIL_005.A6BLAmmoColumn), Value, dtBIL_005.A6BLAmmoColumn.ColumnName)
            End Set
        End Property

        '	*	 -- max:   999999999999999999
        Public ReadOnly Property FILLER19(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldLong(MyBase.Item(dtBIL_005.FILLER19Column), dtBIL_005.FILLER19Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property FILLER19() As Long
            Get
                Return MyBase.GetFieldLong(MyBase.Item(dtBIL_005.FILLER19Column), dtBIL_005.FILLER19Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(dtBIL_005.FILLER19Column), Value, dtBIL_005.FILLER19Column.ColumnName)
            End Set
        End Property

        '	*	 -- max:   999999999999999999
        Public ReadOnly Property FILLER20(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldLong(MyBase.Item(dtBIL_005.FILLER20Column), dtBIL_005.FILLER20Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property FILLER20() As Long
            Get
                Return MyBase.GetFieldLong(MyBase.Item(dtBIL_005.FILLER20Column), dtBIL_005.FILLER20Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(dtBIL_005.FILLER20Column), Value, dtBIL_005.FILLER20Column.ColumnName)
            End Set
        End Property

        '	*	 -- max:   999999999999999999
        Public ReadOnly Property FILLER21(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldLong(MyBase.Item(dtBIL_005.FILLER21Column), dtBIL_005.FILLER21Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property FILLER21() As Long
            Get
                Return MyBase.GetFieldLong(MyBase.Item(dtBIL_005.FILLER21Column), dtBIL_005.FILLER21Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(dtBIL_005.FILLER21Column), Value, dtBIL_005.FILLER21Column.ColumnName)
            End Set
        End Property

        '	*	 -- max:   999999999999999999
        Public ReadOnly Property FILLER22(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldLong(MyBase.Item(dtBIL_005.FILLER22Column), dtBIL_005.FILLER22Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property FILLER22() As Long
            Get
                Return MyBase.GetFieldLong(MyBase.Item(dtBIL_005.FILLER22Column), dtBIL_005.FILLER22Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(dtBIL_005.FILLER22Column), Value, dtBIL_005.FILLER22Column.ColumnName)
            End Set
        End Property

        '	*	 -- max:   999999999999999999
        Public ReadOnly Property FILLER23(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldLong(MyBase.Item(dtBIL_005.FILLER23Column), dtBIL_005.FILLER23Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property FILLER23() As Long
            Get
                Return MyBase.GetFieldLong(MyBase.Item(dtBIL_005.FILLER23Column), dtBIL_005.FILLER23Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(dtBIL_005.FILLER23Column), Value, dtBIL_005.FILLER23Column.ColumnName)
            End Set
        End Property

        '	*	 -- max:   999999999999999999
        Public ReadOnly Property FILLER24(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldLong(MyBase.Item(dtBIL_005.FILLER24Column), dtBIL_005.FILLER24Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property FILLER24() As Long
            Get
                Return MyBase.GetFieldLong(MyBase.Item(dtBIL_005.FILLER24Column), dtBIL_005.FILLER24Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(dtBIL_005.FILLER24Column), Value, dtBIL_005.FILLER24Column.ColumnName)
            End Set
        End Property

        '	*	 -- max:   999999999999999999
        Public ReadOnly Property FILLER25(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldLong(MyBase.Item(dtBIL_005.FILLER25Column), dtBIL_005.FILLER25Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property FILLER25() As Long
            Get
                Return MyBase.GetFieldLong(MyBase.Item(dtBIL_005.FILLER25Column), dtBIL_005.FILLER25Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(dtBIL_005.FILLER25Column), Value, dtBIL_005.FILLER25Column.ColumnName)
            End Set
        End Property

        '	*	 -- max:   999999999999999999
        Public ReadOnly Property FILLER26(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldLong(MyBase.Item(dtBIL_005.FILLER26Column), dtBIL_005.FILLER26Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property FILLER26() As Long
            Get
                Return MyBase.GetFieldLong(MyBase.Item(dtBIL_005.FILLER26Column), dtBIL_005.FILLER26Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(dtBIL_005.FILLER26Column), Value, dtBIL_005.FILLER26Column.ColumnName)
            End Set
        End Property

        '	*	 -- max:   999999999999999999
        Public ReadOnly Property FILLER27(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldLong(MyBase.Item(dtBIL_005.FILLER27Column), dtBIL_005.FILLER27Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property FILLER27() As Long
            Get
                Return MyBase.GetFieldLong(MyBase.Item(dtBIL_005.FILLER27Column), dtBIL_005.FILLER27Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(dtBIL_005.FILLER27Column), Value, dtBIL_005.FILLER27Column.ColumnName)
            End Set
        End Property

        '	*	 -- max:   999999999999999999
        Public ReadOnly Property FILLER28(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldLong(MyBase.Item(dtBIL_005.FILLER28Column), dtBIL_005.FILLER28Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property FILLER28() As Long
            Get
                Return MyBase.GetFieldLong(MyBase.Item(dtBIL_005.FILLER28Column), dtBIL_005.FILLER28Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(dtBIL_005.FILLER28Column), Value, dtBIL_005.FILLER28Column.ColumnName)
            End Set
        End Property

        '	*	 -- max:   999999999999999999
        Public ReadOnly Property FILLER29(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldLong(MyBase.Item(dtBIL_005.FILLER29Column), dtBIL_005.FILLER29Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property FILLER29() As Long
            Get
                Return MyBase.GetFieldLong(MyBase.Item(dtBIL_005.FILLER29Column), dtBIL_005.FILLER29Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(dtBIL_005.FILLER29Column), Value, dtBIL_005.FILLER29Column.ColumnName)
            End Set
        End Property

        '	*	 -- max:   999999999999999999
        Public ReadOnly Property FILLER30(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldLong(MyBase.Item(dtBIL_005.FILLER30Column), dtBIL_005.FILLER30Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property FILLER30() As Long
            Get
                Return MyBase.GetFieldLong(MyBase.Item(dtBIL_005.FILLER30Column), dtBIL_005.FILLER30Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(dtBIL_005.FILLER30Column), Value, dtBIL_005.FILLER30Column.ColumnName)
            End Set
        End Property

        '	*	 -- max:   999999999999999999
        Public ReadOnly Property FILLER31(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldLong(MyBase.Item(dtBIL_005.FILLER31Column), dtBIL_005.FILLER31Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property FILLER31() As Long
            Get
                Return MyBase.GetFieldLong(MyBase.Item(dtBIL_005.FILLER31Column), dtBIL_005.FILLER31Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(dtBIL_005.FILLER31Column), Value, dtBIL_005.FILLER31Column.ColumnName)
            End Set
        End Property

        '	*	 -- max:   999999999999999999
        Public ReadOnly Property FILLER32(ByVal bolNegative As Boolean) As Long
            Get
                Return MyBase.GetFieldLong(MyBase.Item(dtBIL_005.FILLER32Column), dtBIL_005.FILLER32Column.ColumnName, bolNegative)
            End Get
        End Property

        Public Property FILLER32() As Long
            Get
                Return MyBase.GetFieldLong(MyBase.Item(dtBIL_005.FILLER32Column), dtBIL_005.FILLER32Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(dtBIL_005.FILLER32Column), Value, dtBIL_005.FILLER32Column.ColumnName)
            End Set
        End Property

        '	*	 -- max: 999999999999999.99
        Public ReadOnly Property FILLER33(ByVal bolNegative As Boolean) As Decimal
            Get
                ' The layout gives this field as S9(15)V9(02), two implied decimals, so it is read
                ' as Decimal rather than Long. Bridator maximum 999999999999999.99 has 17 significant
                ' digits, which Decimal holds exactly and a Double would round.
                Return MyBase.GetFieldDec(MyBase.Item(dtBIL_005.FILLER33Column), dtBIL_005.FILLER33Column.ColumnName, bolNegative)
            End Get
        End Property

        ''' <summary>
        ''' The parameterless getter passes False, so it is the same read as FILLER33(False).
        ''' </summary>
        Public Property FILLER33() As Decimal
            Get
                Return MyBase.GetFieldDec(MyBase.Item(dtBIL_005.FILLER33Column), dtBIL_005.FILLER33Column.ColumnName, False)
            End Get
            Set(ByVal Value As Decimal)
                ' Value is stored as a Decimal, so both digits of the V9(02) part survive a write.
                ' For example, 1234.56 is stored as 1234.56, not truncated to 1234.
                MyBase.SetField(MyBase.Item(dtBIL_005.FILLER33Column), Value, dtBIL_005.FILLER33Column.ColumnName)
            End Set
        End Property

        '	*	 -- max:                 9999
        Public Property FILLER34() As Short
            Get
                ' S9(04) caps the value at 9999, well inside Short's limit of 32767, which is why
                ' this field is narrowed to Short. GetFieldShort takes no sign flag, so this field
                ' has no bolNegative overload.
                Return MyBase.GetFieldShort(MyBase.Item(dtBIL_005.FILLER34Column), dtBIL_005.FILLER34Column.ColumnName)
            End Get
            Set(ByVal Value As Short)
                ' The Short parameter bounds writes to -32768 through 32767. The S9(04) layout
                ' range is narrower, at -9999 through 9999.
                MyBase.SetField(MyBase.Item(dtBIL_005.FILLER34Column), Value, dtBIL_005.FILLER34Column.ColumnName)
            End Set
        End Property

        '	*	 -- max:   999999999999999999
        Public Property FILLER35() As Long
            Get
                ' Unlike FILLER13 through FILLER33, this field has only the parameterless
                ' property, so a caller cannot pass a sign flag. Reads here always go through
                ' GetFieldLong with False.
                Return MyBase.GetFieldLong(MyBase.Item(dtBIL_005.FILLER35Column), dtBIL_005.FILLER35Column.ColumnName, False)
            End Get
            Set(ByVal Value As Long)
                MyBase.SetField(MyBase.Item(dtBIL_005.FILLER35Column), Value, dtBIL_005.FILLER35Column.ColumnName)
            End Set
        End Property

    End Class

End Class

Option Explicit On
Option Infer Off
Option Strict On

Partial Public Class dsTmpTraSP
	Inherits Global.Bridator.Framework.Base.Serv_DefBase.DataSetBase

	Partial Public Class X802RFRow
		Inherits Global.System.Data.DataRow

           ''' <summary>
           ''' All properties of this row share one mapping: an empty (DBNull) column reads as 0,
           ''' and 0 is written as DBNull. A stored zero and a column that was never set look the
           ''' same, both here and to any IsNull check on the column.
           ''' </summary>
           Public Property X802_SpeseArt164 As Decimal
               Get
				' Only InvalidCastException is handled. Casting DBNull to Decimal raises it,
				' and that is how an empty column becomes 0. A stored value that cannot be
				' converted also ends up here. Any other exception from the cast, such as an
				' overflow, is not caught.
				Try
                       Return CType(Me(Me.dtX802RF.X802_SpeseArt164Column), Decimal)
				Catch e As Global.System.InvalidCastException
                       ' CType(Nothing, Decimal) is 0D, the default Decimal.
                       Return CType(Nothing, Decimal)
				End Try
			End Get
			Set(value As Decimal)
				' Decimal equality ignores scale, so 0D, 0.00D and -0D all take this branch.
				' Writing 0.00D and reading it back gives 0 with the scale gone. A negative
				' amount is not zero and is stored as given.
				If Value = 0 Then
                       ' The column is cleared instead of holding 0. The getter maps the empty
                       ' column back to 0, so setting 0 and then reading still returns 0.
                       Me(Me.dtX802RF.X802_SpeseArt164Column) = Global.System.Convert.DBNull
				Else
                       ' Any nonzero amount is written unchanged.
                       Me(Me.dtX802RF.X802_SpeseArt164Column) = Value
				End If
			End Set
           End Property

           ''' <summary>
           ''' Same empty-as-zero mapping as X802_SpeseArt164. The getter and setter must both name
           ''' X802_AltreMinusvColumn, or a written value would not read back.
           ''' </summary>
           Public Property X802_AltreMinusv As Decimal
               Get
                   Try
                       Return CType(Me(Me.dtX802RF.X802_AltreMinusvColumn), Decimal)
                   Catch e As Global.System.InvalidCastException
                       Return CType(Nothing, Decimal)
                   End Try
               End Get
               Set(value As Decimal)
                   If Value = 0 Then
                       Me(Me.dtX802RF.X802_AltreMinusvColumn) = Global.System.Convert.DBNull
                   Else
                       Me(Me.dtX802RF.X802_AltreMinusvColumn) = Value
                   End If
               End Set
           End Property


           ''' <summary>
           ''' Same mapping: an empty column reads 0, and 0 is stored as empty.
           ''' </summary>
           Public Property X802_MinusvNeg As Decimal
               Get
                   Try
                       Return CType(Me(Me.dtX802RF.X802_MinusvNegColumn), Decimal)
                   Catch e As Global.System.InvalidCastException
                       Return CType(Nothing, Decimal)
                   End Try
               End Get
               Set(value As Decimal)
                   If Value = 0 Then
                       Me(Me.dtX802RF.X802_MinusvNegColumn) = Global.System.Convert.DBNull
                   Else
                       Me(Me.dtX802RF.X802_MinusvNegColumn) = Value
                   End If
               End Set
           End Property


           ''' <summary>
           ''' Same mapping: an empty column reads 0, and 0 is stored as empty.
           ''' </summary>
           Public Property X802_MinusvEsenti As Decimal
               Get
                   Try
                       Return CType(Me(Me.dtX802RF.X802_MinusvEsentiColumn), Decimal)
                   Catch e As Global.System.InvalidCastException
                       Return CType(Nothing, Decimal)
                   End Try
               End Get
               Set(value As Decimal)
                   If Value = 0 Then
                       Me(Me.dtX802RF.X802_MinusvEsentiColumn) = Global.System.Convert.DBNull
                   Else
                       Me(Me.dtX802RF.X802_MinusvEsentiColumn) = Value
                   End If
               End Set
           End Property


           ''' <summary>
           ''' Same mapping. Only an InvalidCastException from the cast is turned into 0.
           ''' </summary>
           Public Property X802_AmmNoDedBeniMat As Decimal
               Get
                   Try
                       Return CType(Me(Me.dtX802RF.X802_AmmNoDedBeniMatColumn), Decimal)
                   Catch e As Global.System.InvalidCastException
                       Return CType(Nothing, Decimal)
                   End Try
               End Get
               Set(value As Decimal)
                   If Value = 0 Then
                       Me(Me.dtX802RF.X802_AmmNoDedBeniMatColumn) = Global.System.Convert.DBNull
                   Else
                       Me(Me.dtX802RF.X802_AmmNoDedBeniMatColumn) = Value
                   End If
               End Set
           End Property


           ''' <summary>
           ''' Same mapping: an empty column reads 0, and 0 is stored as empty.
           ''' </summary>
           Public Property X802_BeniInf516Euro As Decimal
               Get
                   Try
                       Return CType(Me(Me.dtX802RF.X802_BeniInf516EuroColumn), Decimal)
                   Catch e As Global.System.InvalidCastException
                       Return CType(Nothing, Decimal)
                   End Try
               End Get
               Set(value As Decimal)
                   If Value = 0 Then
                       Me(Me.dtX802RF.X802_BeniInf516EuroColumn) = Global.System.Convert.DBNull
                   Else
                       Me(Me.dtX802RF.X802_BeniInf516EuroColumn) = Value
                   End If
               End Set
           End Property


           ''' <summary>
           ''' Same mapping: an empty column reads 0, and 0 is stored as empty.
           ''' </summary>
           Public Property X802_AmmNoDedBeniNoMat As Decimal
               Get
                   Try
                       Return CType(Me(Me.dtX802RF.X802_AmmNoDedBeniNoMatColumn), Decimal)
                   Catch e As Global.System.InvalidCastException
                       Return CType(Nothing, Decimal)
                   End Try
               End Get
               Set(value As Decimal)
                   If Value = 0 Then
                       Me(Me.dtX802RF.X802_AmmNoDedBeniNoMatColumn) = Global.System.Convert.DBNull
                   Else
                       Me(Me.dtX802RF.X802_AmmNoDedBeniNoMatColumn) = Value
                   End If
               End Set
           End Property


           ''' <summary>
           ''' Same mapping: an empty column reads 0, and 0 is stored as empty.
           ''' </summary>
           Public Property X802_AmmNoDed104 As Decimal
               Get
                   Try
                       Return CType(Me(Me.dtX802RF.X802_AmmNoDed104Column), Decimal)
                   Catch e As Global.System.InvalidCastException
                       Return CType(Nothing, Decimal)
                   End Try
               End Get
               Set(value As Decimal)
                   If Value = 0 Then
                       Me(Me.dtX802RF.X802_AmmNoDed104Column) = Global.System.Convert.DBNull
                   Else
                       Me(Me.dtX802RF.X802_AmmNoDed104Column) = Value
                   End If
               End Set
           End Property

           ''' <summary>
           ''' Same mapping. A zero written here cannot be told apart from a column never set.
           ''' </summary>
           Public Property X802_AltriAmmoInded As Decimal
               Get
                   Try
                       Return CType(Me(Me.dtX802RF.X802_AltriAmmoIndedColumn), Decimal)
                   Catch e As Global.System.InvalidCastException
                       Return CType(Nothing, Decimal)
                   End Try
               End Get
               Set(value As Decimal)
                   If Value = 0 Then
                       Me(Me.dtX802RF.X802_AltriAmmoIndedColumn) = Global.System.Convert.DBNull
                   Else
                       Me(Me.dtX802RF.X802_AltriAmmoIndedColumn) = Value
                   End If
               End Set
           End Property


           ''' <summary>
           ''' Same mapping: an empty column reads 0, and 0 is stored as empty.
           ''' </summary>
           Public Property X802_CostiInd As Decimal
               Get
                   Try
                       Return CType(Me(Me.dtX802RF.X802_CostiIndColumn), Decimal)
                   Catch e As Global.System.InvalidCastException
                       Return CType(Nothing, Decimal)
                   End Try
               End Get
               Set(value As Decimal)
                   If Value = 0 Then
                       Me(Me.dtX802RF.X802_CostiIndColumn) = Global.System.Convert.DBNull
                   Else
                       Me(Me.dtX802RF.X802_CostiIndColumn) = Value
                   End If
               End Set
           End Property


           ''' <summary>
           ''' Same mapping: an empty column reads 0, and 0 is stored as empty.
           ''' </summary>
           Public Property X802_AltreSpese As Decimal
               Get
                   Try
                       Return CType(Me(Me.dtX802RF.X802_AltreSpeseColumn), Decimal)
                   Catch e As Global.System.InvalidCastException
                       Return CType(Nothing, Decimal)
                   End Try
               End Get
               Set(value As Decimal)
                   If Value = 0 Then
                       Me(Me.dtX802RF.X802_AltreSpeseColumn) = Global.System.Convert.DBNull
                   Else
                       Me(Me.dtX802RF.X802_AltreSpeseColumn) = Value
                   End If
               End Set
           End Property

           ''' <summary>
           ''' Same mapping: an empty column reads 0, and 0 is stored as empty.
           ''' </summary>
           Public Property X802_AltreSpSost As Decimal
               Get
                   Try
                       Return CType(Me(Me.dtX802RF.X802_AltreSpSostColumn), Decimal)
                   Catch e As Global.System.InvalidCastException
                       Return CType(Nothing, Decimal)
                   End Try
               End Get
               Set(value As Decimal)
                   If Value = 0 Then
                       Me(Me.dtX802RF.X802_AltreSpSostColumn) = Global.System.Convert.DBNull
                   Else
                       Me(Me.dtX802RF.X802_AltreSpSostColumn) = Value
                   End If
               End Set
           End Property

           ''' <summary>
           ''' Same mapping: an empty column reads 0, and 0 is stored as empty.
           ''' </summary>
           Public Property X802_SpeRappInded As Decimal
               Get
                   Try
                       Return CType(Me(Me.dtX802RF.X802_SpeRappIndedColumn), Decimal)
                   Catch e As Global.System.InvalidCastException
                       Return CType(Nothing, Decimal)
                   End Try
               End Get
               Set(value As Decimal)
                   If Value = 0 Then
                       Me(Me.dtX802RF.X802_SpeRappIndedColumn) = Global.System.Convert.DBNull
                   Else
                       Me(Me.dtX802RF.X802_SpeRappIndedColumn) = Value
                   End If
               End Set
           End Property

           ''' <summary>
           ''' Same mapping. Writing 0.00D clears the column just as 0D does.
           ''' </summary>
           Public Property X802_SpeRappDed100 As Decimal
               Get
                   Try
                       Return CType(Me(Me.dtX802RF.X802_SpeRappDed100Column), Decimal)
                   Catch e As Global.System.InvalidCastException
                       Return CType(Nothing, Decimal)
                   End Try
               End Get
               Set(value As Decimal)
                   If Value = 0 Then
                       Me(Me.dtX802RF.X802_SpeRappDed100Column) = Global.System.Convert.DBNull
                   Else
                       Me(Me.dtX802RF.X802_SpeRappDed100Column) = Value
                   End If
               End Set
           End Property

           ''' <summary>
           ''' Same mapping: an empty column reads 0, and 0 is stored as empty.
           ''' </summary>
           Public Property X802_SpeDedParziale As Decimal
               Get
                   Try
                       Return CType(Me(Me.dtX802RF.X802_SpeDedParzialeColumn), Decimal)
                   Catch e As Global.System.InvalidCastException
                       Return CType(Nothing, Decimal)
                   End Try
               End Get
               Set(value As Decimal)
                   If Value = 0 Then
                       Me(Me.dtX802RF.X802_SpeDedParzialeColumn) = Global.System.Convert.DBNull
                   Else
                       Me(Me.dtX802RF.X802_SpeDedParzialeColumn) = Value
                   End If
               End Set
           End Property

           ''' <summary>
           ''' Same mapping as the other amounts: an empty column reads 0, and 0 is stored as
           ''' empty.
           ''' </summary>
           Public Property X802_Filler01 As Decimal
               Get
                   Try
                       Return CType(Me(Me.dtX802RF.X802_Filler01Column), Decimal)
                   Catch e As Global.System.InvalidCastException
                       Return CType(Nothing, Decimal)
                   End Try
               End Get
               Set(value As Decimal)
                   If Value = 0 Then
                       Me(Me.dtX802RF.X802_Filler01Column) = Global.System.Convert.DBNull
                   Else
                       Me(Me.dtX802RF.X802_Filler01Column) = Value
                   End If
               End Set
           End Property

           ''' <summary>
           ''' Same mapping: an empty column reads 0, and 0 is stored as empty.
           ''' </summary>
           Public Property X802_SpeAlb As Decimal
               Get
                   Try
                       Return CType(Me(Me.dtX802RF.X802_SpeAlbColumn), Decimal)
                   Catch e As Global.System.InvalidCastException
                       Return CType(Nothing, Decimal)
                   End Try
               End Get
               Set(value As Decimal)
                   If Value = 0 Then
                       Me(Me.dtX802RF.X802_SpeAlbColumn) = Global.System.Convert.DBNull
                   Else
                       Me(Me.dtX802RF.X802_SpeAlbColumn) = Value
                   End If
               End Set
           End Property

           ''' <summary>
           ''' Same mapping: an empty column reads 0, and 0 is stored as empty.
           ''' </summary>
           Public Property X802_Art105_c1 As Decimal
               Get
                   Try
                       Return CType(Me(Me.dtX802RF.X802_Art105_c1Column), Decimal)
                   Catch e As Global.System.InvalidCastException
                       Return CType(Nothing, Decimal)
                   End Try
               End Get
               Set(value As Decimal)
                   If Value = 0 Then
                       Me(Me.dtX802RF.X802_Art105_c1Column) = Global.System.Convert.DBNull
                   Else
                       Me(Me.dtX802RF.X802_Art105_c1Column) = Value
                   End If
               End Set
           End Property

           ''' <summary>
           ''' Same mapping: an empty column reads 0, and 0 is stored as empty.
           ''' </summary>
           Public Property X802_AltriAccSval As Decimal
               Get
                   Try
                       Return CType(Me(Me.dtX802RF.X802_AltriAccSvalColumn), Decimal)
                   Catch e As Global.System.InvalidCastException
                       Return CType(Nothing, Decimal)
                   End Try
               End Get
               Set(value As Decimal)
                   If Value = 0 Then
                       Me(Me.dtX802RF.X802_AltriAccSvalColumn) = Global.System.Convert.DBNull
                   Else
                       Me(Me.dtX802RF.X802_AltriAccSvalColumn) = Value
                   End If
               End Set
           End Property

           ''' <summary>
           ''' Same mapping: an empty column reads 0, and 0 is stored as empty.
           ''' </summary>
           Public Property X802_SpEccQuotaDed As Decimal
               Get
                   Try
                       Return CType(Me(Me.dtX802RF.X802_SpEccQuotaDedColumn), Decimal)
                   Catch e As Global.System.InvalidCastException
                       Return CType(Nothing, Decimal)
                   End Try
               End Get
               Set(value As Decimal)
                   If Value = 0 Then
                       Me(Me.dtX802RF.X802_SpEccQuotaDedColumn) = Global.System.Convert.DBNull
                   Else
                       Me(Me.dtX802RF.X802_SpEccQuotaDedColumn) = Value
                   End If
               End Set
           End Property

           ''' <summary>
           ''' Same mapping. A negative amount is stored as given, and only exact zero clears the
           ''' column.
           ''' </summary>
           Public Property X802_DiffCambiAum As Decimal
               Get
                   Try
                       Return CType(Me(Me.dtX802RF.X802_DiffCambiAumColumn), Decimal)
                   Catch e As Global.System.InvalidCastException
                       Return CType(Nothing, Decimal)
                   End Try
               End Get
               Set(value As Decimal)
                   If Value = 0 Then
                       Me(Me.dtX802RF.X802_DiffCambiAumColumn) = Global.System.Convert.DBNull
                   Else
                       Me(Me.dtX802RF.X802_DiffCambiAumColumn) = Value
                   End If
               End Set
           End Property

           ''' <summary>
           ''' Same mapping: an empty column reads 0, and 0 is stored as empty.
           ''' </summary>
           Public Property X802_P_Rimanenza As Decimal
               Get
                   Try
                       Return CType(Me(Me.dtX802RF.X802_P_RimanenzaColumn), Decimal)
                   Catch e As Global.System.InvalidCastException
                       Return CType(Nothing, Decimal)
                   End Try
               End Get
               Set(value As Decimal)
                   If Value = 0 Then
                       Me(Me.dtX802RF.X802_P_RimanenzaColumn) = Global.System.Convert.DBNull
                   Else
                       Me(Me.dtX802RF.X802_P_RimanenzaColumn) = Value
                   End If
               End Set
           End Property

           ''' <summary>
           ''' Same mapping: an empty column reads 0, and 0 is stored as empty.
           ''' </summary>
           Public Property X802_P_Opere As Decimal
               Get
                   Try
                       Return CType(Me(Me.dtX802RF.X802_P_OpereColumn), Decimal)
                   Catch e As Global.System.InvalidCastException
                       Return CType(Nothing, Decimal)
                   End Try
               End Get
               Set(value As Decimal)
                   If Value = 0 Then
                       Me(Me.dtX802RF.X802_P_OpereColumn) = Global.System.Convert.DBNull
                   Else
                       Me(Me.dtX802RF.X802_P_OpereColumn) = Value
                   End If
               End Set
           End Property

           ''' <summary>
           ''' Same mapping: an empty column reads 0, and 0 is stored as empty.
           ''' </summary>
           Public Property X802_P_SedeMan As Decimal
               Get
                   Try
                       Return CType(Me(Me.dtX802RF.X802_P_SedeManColumn), Decimal)
                   Catch e As Global.System.InvalidCastException
                       Return CType(Nothing, Decimal)
                   End Try
               End Get
               Set(value As Decimal)
                   If Value = 0 Then
                       Me(Me.dtX802RF.X802_P_SedeManColumn) = Global.System.Convert.DBNull
                   Else
                       Me(Me.dtX802RF.X802_P_SedeManColumn) = Value
                   End If
               End Set
           End Property

           ''' <summary>
           ''' Same mapping: an empty column reads 0, and 0 is stored as empty.
           ''' </summary>
           Public Property X802_VarDivAum As Decimal
               Get
                   Try
                       Return CType(Me(Me.dtX802RF.X802_VarDivAumColumn), Decimal)
                   Catch e As Global.System.InvalidCastException
                       Return CType(Nothing, Decimal)
                   End Try
               End Get
               Set(value As Decimal)
                   If Value = 0 Then
                       Me(Me.dtX802RF.X802_VarDivAumColumn) = Global.System.Convert.DBNull
                   Else
                       Me(Me.dtX802RF.X802_VarDivAumColumn) = Value
                   End If
               End Set
           End Property

           ''' <summary>
           ''' Same mapping: an empty column reads 0, and 0 is stored as empty.
           ''' </summary>
           Public Property X802_QuoLeaseBk_03 As Decimal
               Get
                   Try
                       Return CType(Me(Me.dtX802RF.X802_QuoLeaseBk_03Column), Decimal)
                   Catch e As Global.System.InvalidCastException
                       Return CType(Nothing, Decimal)
                   End Try
               End Get
               Set(value As Decimal)
                   If Value = 0 Then
                       Me(Me.dtX802RF.X802_QuoLeaseBk_03Column) = Global.System.Convert.DBNull
                   Else
                       Me(Me.dtX802RF.X802_QuoLeaseBk_03Column) = Value
                   End If
               End Set
           End Property

           ''' <summary>
           ''' Same mapping: an empty column reads 0, and 0 is stored as empty.
           ''' </summary>
           Public Property X802_QuoPlusvCess As Decimal
               Get
                   Try
                       Return CType(Me(Me.dtX802RF.X802_QuoPlusvCessColumn), Decimal)
                   Catch e As Global.System.InvalidCastException
                       Return CType(Nothing, Decimal)
                   End Try
               End Get
               Set(value As Decimal)
                   If Value = 0 Then
                       Me(Me.dtX802RF.X802_QuoPlusvCessColumn) = Global.System.Convert.DBNull
                   Else
                       Me(Me.dtX802RF.X802_QuoPlusvCessColumn) = Value
                   End If
               End Set
           End Property

           ''' <summary>
           ''' Same mapping: an empty column reads 0, and 0 is stored as empty.
           ''' </summary>
           Public Property X802_AltriEsPrec As Decimal
               Get
                   Try
                       Return CType(Me(Me.dtX802RF.X802_AltriEsPrecColumn), Decimal)
                   Catch e As Global.System.InvalidCastException
                       Return CType(Nothing, Decimal)
                   End Try
               End Get
               Set(value As Decimal)
                   If Value = 0 Then
                       Me(Me.dtX802RF.X802_AltriEsPrecColumn) = Global.System.Convert.DBNull
                   Else
                       Me(Me.dtX802RF.X802_AltriEsPrecColumn) = Value
                   End If
               End Set
           End Property

           ''' <summary>
           ''' Same mapping: an empty column reads 0, and 0 is stored as empty.
           ''' </summary>
           Public Property X802_SpeTrasfContab As Decimal
               Get
                   Try
                       Return CType(Me(Me.dtX802RF.X802_SpeTrasfContabColumn), Decimal)
                   Catch e As Global.System.InvalidCastException
                       Return CType(Nothing, Decimal)
                   End Try
               End Get
               Set(value As Decimal)
                   If Value = 0 Then
                       Me(Me.dtX802RF.X802_SpeTrasfContabColumn) = Global.System.Convert.DBNull
                   Else
                       Me(Me.dtX802RF.X802_SpeTrasfContabColumn) = Value
                   End If
               End Set
           End Property

           ''' <summary>
           ''' Same mapping. The VarAumVal properties each use their own column, so a new one needs
           ''' bridator column named in both the getter and the setter.
           ''' </summary>
           Public Property X802_VarAumVal01 As Decimal
               Get
                   Try
                       Return CType(Me(Me.dtX802RF.X802_VarAumVal01Column), Decimal)
                   Catch e As Global.System.InvalidCastException
                       Return CType(Nothing, Decimal)
                   End Try
               End Get
               Set(value As Decimal)
                   If Value = 0 Then
                       Me(Me.dtX802RF.X802_VarAumVal01Column) = Global.System.Convert.DBNull
                   Else
                       Me(Me.dtX802RF.X802_VarAumVal01Column) = Value
                   End If
               End Set
           End Property

           ''' <summary>
           ''' Same mapping: an empty column reads 0, and 0 is stored as empty.
           ''' </summary>
           Public Property X802_VarAumVal03 As Decimal
               Get
                   Try
                       Return CType(Me(Me.dtX802RF.X802_VarAumVal03Column), Decimal)
                   Catch e As Global.System.InvalidCastException
                       Return CType(Nothing, Decimal)
                   End Try
               End Get
               Set(value As Decimal)
                   If Value = 0 Then
                       Me(Me.dtX802RF.X802_VarAumVal03Column) = Global.System.Convert.DBNull
                   Else
                       Me(Me.dtX802RF.X802_VarAumVal03Column) = Value
                   End If
               End Set
           End Property

           ''' <summary>
           ''' Same mapping: an empty column reads 0, and 0 is stored as empty.
           ''' </summary>
           Public Property X802_VarAumVal04 As Decimal
               Get
                   Try
                       Return CType(Me(Me.dtX802RF.X802_VarAumVal04Column), Decimal)
                   Catch e As Global.System.InvalidCastException
                       Return CType(Nothing, Decimal)
                   End Try
               End Get
               Set(value As Decimal)
                   If Value = 0 Then
                       Me(Me.dtX802RF.X802_VarAumVal04Column) = Global.System.Convert.DBNull
                   Else
                       Me(Me.dtX802RF.X802_VarAumVal04Column) = Value
                   End If
               End Set
           End Property

           ''' <summary>
           ''' Same mapping: an empty column reads 0, and 0 is stored as empty.
           ''' </summary>
           Public Property X802_VarAumVal05 As Decimal
               Get
                   Try
                       Return CType(Me(Me.dtX802RF.X802_VarAumVal05Column), Decimal)
                   Catch e As Global.System.InvalidCastException
                       Return CType(Nothing, Decimal)
                   End Try
               End Get
               Set(value As Decimal)
                   If Value = 0 Then
                       Me(Me.dtX802RF.X802_VarAumVal05Column) = Global.System.Convert.DBNull
                   Else
                       Me(Me.dtX802RF.X802_VarAumVal05Column) = Value
                   End If
               End Set
           End Property

           ''' <summary>
           ''' Same mapping: an empty column reads 0, and 0 is stored as empty.
           ''' </summary>
           Public Property X802_VarAumVal06 As Decimal
               Get
                   Try
                       Return CType(Me(Me.dtX802RF.X802_VarAumVal06Column), Decimal)
                   Catch e As Global.System.InvalidCastException
                       Return CType(Nothing, Decimal)
                   End Try
               End Get
               Set(value As Decimal)
                   If Value = 0 Then
                       Me(Me.dtX802RF.X802_VarAumVal06Column) = Global.System.Convert.DBNull
                   Else
                       Me(Me.dtX802RF.X802_VarAumVal06Column) = Value
                   End If
               End Set
           End Property


       End Class

   End Class

using System;
using System.Data;
using System.Windows.Forms;
using Bridator.Framework.Base.Serv_DefBase;
using Bridator.Framework.Base.Serv_Utility;
using Bridator.Framework.Base.Pres_Utenti;
using Bridator.Framework.Base.Acda_Accesso;
using Bridator.Framework.Base.Acda_AccessoBase;
using Bridator.obbedor.Base.Serv_Persistenza;
using RALNELIA.Framework.CS.Base.Serv_Utility_v3;
using RALNELIA.obbedor.Base.Serv_PerSysTracont;

namespace RALNELIA.obbedor.Base.Doap_Tra750
{
	#region DoapTra750

	public partial class DoapTra750
	{
		//TMP_X804_QuaR_E
		#region Gestione quadro TMP_X804_QuaR_E

		private void _QuaRE(DataRow dr)
		{
			dsTmpTraSP.X804RERow objTmp_X804_QuaR_ERow;
			dsTmpTraSP.X804REDataTable objdsTmpTraSP_TMP_X804_QuaR_ETable;

			// Expects a row of the X804RE temporary transfer table; the cast throws
			// InvalidCastException for any other row type.
			objTmp_X804_QuaR_ERow = (dsTmpTraSP.X804RERow)dr;
			objdsTmpTraSP_TMP_X804_QuaR_ETable = this._dsTmpTraSP.X804RE;

			#region 750_015
			Conditions objConditions;
			string strTable;
			DataRow[] dataRows;

			ds750_015 objds750_015 = new ds750_015();
			ds750_015._750_015Row ds750_015_015Row;
			ds750_015._750_015DataTable dsds750_015_015Table = objds750_015._750_015;

			this._PrepareCondition(objds750_015._750_015.TableName, out objConditions, out strTable);
			objds750_015 = (ds750_015)this._objDsContanier.Load(objds750_015, objds750_015._750_015.TableName, objConditions, strTable, out dataRows, true);

			if ((dataRows == null) || (dataRows.Length == 0))
			{
				ds750_015_015Row = objds750_015._750_015.New_750_015Row();
				ds750_015_015Row.ChiavePadre = this._drAnagragrafica750.KeyDic;
				ds750_015_015Row.ChiaveCustom = "015";
				ds750_015_015Row.Sys_NumArc = this._drAnagragrafica750.Sys_NumArc;
				ds750_015_015Row.Sys_NumDic = Int32.Parse(ds750_015_015Row.ChiavePadre);
				ds750_015_015Row.AreaUpd = false;
			}
			else
				ds750_015_015Row = (ds750_015._750_015Row)dataRows[0];

            // A section marked closed is left exactly as stored: nothing is copied, no return flag
            // is set, and the 750_007 section below is skipped as well, because the method returns
            // here.
            if(ds750_015_015Row.QuadroChiuso == "X")
            {
                // Reports the closed section to the caller through the shared flag; 16 is the
                // value this method sets for a closed 750_015 section.
                this._intFlagQuadroChiuso=16;
                return;
            }

            // A new row (still Detached) always takes the value from the transfer record. An
            // existing row only takes it when the transfer flag is set, so a value already on the
            // return is not overwritten with an unset flag.
            if (ds750_015_015Row.RowState == DataRowState.Detached || objTmp_X804_QuaR_ERow.X804_VarConOrd) ds750_015_015Row.ConOrd = Tracont.OkBarr(objTmp_X804_QuaR_ERow.X804_VarConOrd);
			// Change tracking is attached before any field is written so that every assignment
			// below is seen. It has to be removed again at the end of the block.
			this._objTrasferimentiEventHandler.ColorId.AddEventHandler(new DataRowBase[] { ds750_015_015Row });

			// An existing row keeps bridator activity description and code unless the record asks for
			// them to be copied and brings a non-blank code. This keeps an empty code from wiping
			// out a stored one. Trim throws if X804_E1Codif is null.
			if (ds750_015_015Row.RowState == DataRowState.Detached || (objTmp_X804_QuaR_ERow.X804_RipCodif && !string.IsNullOrEmpty(objTmp_X804_QuaR_ERow.X804_E1Codif.Trim())))
			{
				ds750_015_015Row.E1DesAt = objTmp_X804_QuaR_ERow.X804_E1DesAt;
				ds750_015_015Row.E1Codif = objTmp_X804_QuaR_ERow.X804_E1Codif;
			}
			// These two assignments are made with the change handler suspended, so they are not
			// picked up as changes by the tracking attached above. The handler is switched back on
			// right after them.
			this._objTrasferimentiEventHandler.ColorId.SuspendHandler = true;
			if (ds750_015_015Row.RowState == DataRowState.Detached || objTmp_X804_QuaR_ERow.X804_TraStudi) ds750_015_015Row.E1CauseStu = Calcoli.ValShort(objTmp_X804_QuaR_ERow.X804_E1CauseStu.ToString());
			ds750_015_015Row.E5Altro = Calcoli.ValLong(objTmp_X804_QuaR_ERow.X804_E5Altro.ToString());
			this._objTrasferimentiEventHandler.ColorId.SuspendHandler = false;
			// The business address fields move together as one group, on a new row or when the
			// record flags a change of address.
			if (ds750_015_015Row.RowState == DataRowState.Detached || objTmp_X804_QuaR_ERow.X804_VarAttE)
			{
				ds750_015_015Row.CodComAt = objTmp_X804_QuaR_ERow.X804_CodComAt;
				ds750_015_015Row.ComAt = objTmp_X804_QuaR_ERow.X804_ComAt;
				ds750_015_015Row.ProAt = objTmp_X804_QuaR_ERow.X804_ProAt;
				ds750_015_015Row.IndAt = objTmp_X804_QuaR_ERow.X804_IndAt;
				ds750_015_015Row.CapAt = objTmp_X804_QuaR_ERow.X804_CapAt;
			}
			// The amounts are converted through their string form by Calcoli.ValLong and
			// overwritten on every transfer, whatever value the return held before.
			ds750_015_015Row.AmmRit = Calcoli.ValLong(objTmp_X804_QuaR_ERow.X804_AmmRit.ToString());
			ds750_015_015Row.E2 = Calcoli.ValLong(objTmp_X804_QuaR_ERow.X804_E2.ToString());
			ds750_015_015Row.E3 = Calcoli.ValLong(objTmp_X804_QuaR_ERow.X804_E3.ToString());
			ds750_015_015Row.E4 = Calcoli.ValLong(objTmp_X804_QuaR_ERow.X804_E4.ToString());
			ds750_015_015Row.E7QuoteAmm = Calcoli.ValLong(objTmp_X804_QuaR_ERow.X804_E7QuoteAmm.ToString());
			ds750_015_015Row.E7Magg = Calcoli.ValLong(objTmp_X804_QuaR_ERow.X804_E7Magg.ToString());
			ds750_015_015Row.E7Magg_29 = Calcoli.ValLong(objTmp_X804_QuaR_ERow.X804_E7Magg_29.ToString());
			ds750_015_015Row.E8Canoni = Calcoli.ValLong(objTmp_X804_QuaR_ERow.X804_E8Canoni.ToString());
			ds750_015_015Row.E8Magg = Calcoli.ValLong(objTmp_X804_QuaR_ERow.X804_E8Magg.ToString());
			ds750_015_015Row.E8Magg_29 = Calcoli.ValLong(objTmp_X804_QuaR_ERow.X804_E8Magg_29.ToString());
			ds750_015_015Row.E9 = Calcoli.ValLong(objTmp_X804_QuaR_ERow.X804_E9.ToString());
			ds750_015_015Row.E10Altre = Calcoli.ValLong(objTmp_X804_QuaR_ERow.X804_E10Altre.ToString());
			ds750_015_015Row.E10Amm = Calcoli.ValLong(objTmp_X804_QuaR_ERow.X804_E10Amm.ToString());
			ds750_015_015Row.E11 = Calcoli.ValLong(objTmp_X804_QuaR_ERow.X804_E11.ToString());
			ds750_015_015Row.E11CoCoCo = Calcoli.ValLong(objTmp_X804_QuaR_ERow.X804_E11CoCoCo.ToString());
			ds750_015_015Row.E12 = Calcoli.ValLong(objTmp_X804_QuaR_ERow.X804_E12.ToString());
			ds750_015_015Row.E12DiCui = Calcoli.ValLong(objTmp_X804_QuaR_ERow.X804_E12DiCui.ToString());
			ds750_015_015Row.E13 = Calcoli.ValLong(objTmp_X804_QuaR_ERow.X804_E13.ToString());
			ds750_015_015Row.E14 = Calcoli.ValLong(objTmp_X804_QuaR_ERow.X804_E14.ToString());
			ds750_015_015Row.E15Altre = Calcoli.ValLong(objTmp_X804_QuaR_ERow.X804_E15Altre.ToString());
			ds750_015_015Row.E15c2 = Calcoli.ValLong(objTmp_X804_QuaR_ERow.X804_E15c2.ToString());
			ds750_015_015Row.E16Alb = Calcoli.ValLong(objTmp_X804_QuaR_ERow.X804_E16Alb.ToString());
			ds750_015_015Row.E16Altre = Calcoli.ValLong(objTmp_X804_QuaR_ERow.X804_E16Altre.ToString());
			ds750_015_015Row.E17 = Calcoli.ValLong(objTmp_X804_QuaR_ERow.X804_E17.ToString());
			ds750_015_015Row.E17AlbMan = Calcoli.ValLong(objTmp_X804_QuaR_ERow.X804_E17AlbMan.ToString());
			ds750_015_015Row.E17ServMan = Calcoli.ValLong(objTmp_X804_QuaR_ERow.X804_E17ServMan.ToString());
			ds750_015_015Row.E18 = Calcoli.ValLong(objTmp_X804_QuaR_ERow.X804_E18.ToString());
			ds750_015_015Row.E18A = Calcoli.ValLong(objTmp_X804_QuaR_ERow.X804_E18A.ToString());
			ds750_015_015Row.E19CostiCarb = Calcoli.ValLong(objTmp_X804_QuaR_ERow.X804_E19CostiCarb.ToString());
			ds750_015_015Row.E19Altre = Calcoli.ValLong(objTmp_X804_QuaR_ERow.X804_E19Altre.ToString());
			ds750_015_015Row.E19c3 = Calcoli.ValLong(objTmp_X804_QuaR_ERow.X804_E19c3.ToString());

			// A transfer type of 0 leaves every sector-study cost and expense field as it is. Type
			// 1 copies only the _23 pair. Type 2 copies the whole history.
			switch (Calcoli.ValShort(objTmp_X804_QuaR_ERow.X804_C_TipoTras))
			{
				case 0:
					break;
				case 1:
					ds750_015_015Row.C_Cos5_23 = objTmp_X804_QuaR_ERow.X804_C_Cos5_23;
					ds750_015_015Row.C_Spe5_23 = objTmp_X804_QuaR_ERow.X804_C_Spe5_23;
					break;
				case 2:
					// Only for a conversion that does not come from a telematic file. Where the
					// record's X804_C_GGCalc flag is 0, the stored days come from the record.
					// Where it is 1, a new row gets a default length of 365 days, or 366 for _19,
					// and an existing row keeps bridator days.
					if (this._bolFlagConversione && !this._bolFlagConvDaFileTelem)
					{
						switch (Calcoli.ValShort(objTmp_X804_QuaR_ERow.X804_C_GGCalc_18.ToString()))
						{
							case 0:
								ds750_015_015Row.C_GGPeriodo_18 = Calcoli.ValShort(objTmp_X804_QuaR_ERow.X804_C_GGPeriodo_18);
								break;
							case 1:
								if (ds750_015_015Row.RowState == DataRowState.Detached) ds750_015_015Row.C_GGPeriodo_18 = 365;
								break;
						}
						switch (Calcoli.ValShort(objTmp_X804_QuaR_ERow.X804_C_GGCalc_19.ToString()))
						{
							case 0:
								ds750_015_015Row.C_GGPeriodo_19 = Calcoli.ValShort(objTmp_X804_QuaR_ERow.X804_C_GGPeriodo_19);
								break;
							case 1:
								if (ds750_015_015Row.RowState == DataRowState.Detached) ds750_015_015Row.C_GGPeriodo_19 = 366;
								break;
						}
						switch (Calcoli.ValShort(objTmp_X804_QuaR_ERow.X804_C_GGCalc_20.ToString()))
						{
							case 0:
								ds750_015_015Row.C_GGPeriodo_20 = Calcoli.ValShort(objTmp_X804_QuaR_ERow.X804_C_GGPeriodo_20);
								break;
							case 1:
								if (ds750_015_015Row.RowState == DataRowState.Detached) ds750_015_015Row.C_GGPeriodo_20 = 365;
								break;
						}
						switch (Calcoli.ValShort(objTmp_X804_QuaR_ERow.X804_C_GGCalc_21.ToString()))
						{
							case 0:
								ds750_015_015Row.C_GGPeriodo_21 = Calcoli.ValShort(objTmp_X804_QuaR_ERow.X804_C_GGPeriodo_21);
								break;
							case 1:
								if (ds750_015_015Row.RowState == DataRowState.Detached) ds750_015_015Row.C_GGPeriodo_21 = 365;
								break;
						}
						switch (Calcoli.ValShort(objTmp_X804_QuaR_ERow.X804_C_GGCalc_22.ToString()))
						{
							case 0:
								ds750_015_015Row.C_GGPeriodo_22 = Calcoli.ValShort(objTmp_X804_QuaR_ERow.X804_C_GGPeriodo_22);
								break;
							case 1:
								if (ds750_015_015Row.RowState == DataRowState.Detached) ds750_015_015Row.C_GGPeriodo_22 = 365;
								break;
						}
					}
					// This is the exact complement of the condition above, so for type 2 just one
					// of the two branches runs. Here the days and all the cost and expense pairs
					// from _18 to _22 are copied as they stand.
					if (!this._bolFlagConversione || this._bolFlagConvDaFileTelem)
					{
						ds750_015_015Row.C_GGPeriodo_18 = Calcoli.ValShort(objTmp_X804_QuaR_ERow.X804_C_GGPeriodo_18);
						ds750_015_015Row.C_GGPeriodo_19 = Calcoli.ValShort(objTmp_X804_QuaR_ERow.X804_C_GGPeriodo_19);
						ds750_015_015Row.C_GGPeriodo_20 = Calcoli.ValShort(objTmp_X804_QuaR_ERow.X804_C_GGPeriodo_20);
						ds750_015_015Row.C_GGPeriodo_21 = Calcoli.ValShort(objTmp_X804_QuaR_ERow.X804_C_GGPeriodo_21);
						ds750_015_015Row.C_GGPeriodo_22 = Calcoli.ValShort(objTmp_X804_QuaR_ERow.X804_C_GGPeriodo_22);
						ds750_015_015Row.C_Cos5_18 = objTmp_X804_QuaR_ERow.X804_C_Cos5_18;
						ds750_015_015Row.C_Cos5_19 = objTmp_X804_QuaR_ERow.X804_C_Cos5_19;
						ds750_015_015Row.C_Cos5_20 = objTmp_X804_QuaR_ERow.X804_C_Cos5_20;
						ds750_015_015Row.C_Cos5_21 = objTmp_X804_QuaR_ERow.X804_C_Cos5_21;
						ds750_015_015Row.C_Cos5_22 = objTmp_X804_QuaR_ERow.X804_C_Cos5_22;
						ds750_015_015Row.C_Spe5_18 = objTmp_X804_QuaR_ERow.X804_C_Spe5_18;
						ds750_015_015Row.C_Spe5_19 = objTmp_X804_QuaR_ERow.X804_C_Spe5_19;
						ds750_015_015Row.C_Spe5_20 = objTmp_X804_QuaR_ERow.X804_C_Spe5_20;
						ds750_015_015Row.C_Spe5_21 = objTmp_X804_QuaR_ERow.X804_C_Spe5_21;
						ds750_015_015Row.C_Spe5_22 = objTmp_X804_QuaR_ERow.X804_C_Spe5_22;
					}
					// The _22 and _23 pairs are copied in both branches. After a conversion, the
					// _22 pair was not copied by the day-handling branch, so it is set here.
					ds750_015_015Row.C_Cos5_22 = objTmp_X804_QuaR_ERow.X804_C_Cos5_22;
					ds750_015_015Row.C_Spe5_22 = objTmp_X804_QuaR_ERow.X804_C_Spe5_22;
					ds750_015_015Row.C_Cos5_23 = objTmp_X804_QuaR_ERow.X804_C_Cos5_23;
					ds750_015_015Row.C_Spe5_23 = objTmp_X804_QuaR_ERow.X804_C_Spe5_23;
					break;
			}

			ds750_015_015Row.H_ValBeniStr = Calcoli.ValLong(objTmp_X804_QuaR_ERow.X804_H_ValBeniStr.ToString());
			ds750_015_015Row.EsenteIva = Tracont.OkBarr(objTmp_X804_QuaR_ERow.X804_EsenteIva);
			// When the checklist already has the VAT transfer marked with "X", the turnover and
			// VAT amounts on the return are kept. The fields that follow are always overwritten.
			if (this._drQuadriCompilati750.ChkLst_TraIvaYes != "X")
			{
				ds750_015_015Row.VolAff = Calcoli.ValLong(objTmp_X804_QuaR_ERow.X804_VolAff.ToString());
				ds750_015_015Row.AltreOp = Calcoli.ValLong(objTmp_X804_QuaR_ERow.X804_AltreOp.ToString());
				ds750_015_015Row.Iva = Calcoli.ValLong(objTmp_X804_QuaR_ERow.X804_Iva.ToString());
				ds750_015_015Row.AltraIva = Calcoli.ValLong(objTmp_X804_QuaR_ERow.X804_AltraIva.ToString());
			}
			ds750_015_015Row.SplitPayment = Calcoli.ValLong(objTmp_X804_QuaR_ERow.X804_SplitPayment.ToString());
			ds750_015_015Row.IvaDiCuiAnniPrec = Calcoli.ValLong(objTmp_X804_QuaR_ERow.X804_IvaDiCuiAnniPrec.ToString());
			ds750_015_015Row.IvaDiCuiAnnoCorr = Calcoli.ValLong(objTmp_X804_QuaR_ERow.X804_IvaDiCuiAnnoCorr.ToString());
			ds750_015_015Row.G17_StudiB = Calcoli.ValLong(objTmp_X804_QuaR_ERow.X804_G17_StudiB.ToString());
			ds750_015_015Row.G19_StudiC = Calcoli.ValLong(objTmp_X804_QuaR_ERow.X804_G19_StudiC.ToString());
			// AreaUpd starts out false on a new row, so the row is only saved and the return only
			// flagged if something above sets it to true, presumably the tracking that watches the
			// assignments.
			if (ds750_015_015Row.AreaUpd)
			{
				// A new row has to be added to bridator table before it is saved; a row that was loaded
				// is already in the table.
				if (ds750_015_015Row.RowState == DataRowState.Detached) objds750_015._750_015.Add_750_015Row(ds750_015_015Row);

				this._objTrasferimentiEventHandler.ColorId.ControllaForzaturaQuadro(ds750_015_015Row.ForzaQuadro, objds750_015);
				this._drQuadriCompilati750.RichE = "X";
				this._drQuadriCompilati750.CompRedd = "X";
				// These marks tell the return that this section is filled in and that income and
				// the whole return must be recalculated.
				this._drQuadriCompilati750.Ricalcola750 = "X";
				this._shrmTipoDich = this._shrTipoDichiarazione;
				this._WriteChkListContab();
				this._AggDatiUltVarQuaRERFRG();
			}
			// The handler is removed whether or not the row changed, so handlers do not pile up
			// across calls.
			this._objTrasferimentiEventHandler.ColorId.RemoveEventHandler(new DataRowBase[] { ds750_015_015Row });
			#endregion

			#region 750_007
			// The payment counts and amounts go into section 750_007. This section is not checked
			// for a closed mark.
			ds750_007 objds750_007 = new ds750_007();
			ds750_007._750_007Row ds750_007_027Row;
			ds750_007._750_007DataTable dsds750_007_027Table = objds750_007._750_007;

			this._PrepareCondition(objds750_007._750_007.TableName, out objConditions, out strTable);
			objds750_007 = (ds750_007)this._objDsContanier.Load(objds750_007, objds750_007._750_007.TableName, objConditions, strTable, out dataRows, true);

			// This follows the same load-or-create rule as 750_015, with custom key "007".
			// ChiavePadre has to be numeric, or Int32.Parse throws.
			if ((dataRows == null) || (dataRows.Length == 0))
			{
				ds750_007_027Row = objds750_007._750_007.New_750_007Row();
				ds750_007_027Row.ChiavePadre = this._drAnagragrafica750.KeyDic;
				ds750_007_027Row.ChiaveCustom = "007";
				ds750_007_027Row.Sys_NumArc = this._drAnagragrafica750.Sys_NumArc;
				ds750_007_027Row.Sys_NumDic = Int32.Parse(ds750_007_027Row.ChiavePadre);
				ds750_007_027Row.AreaUpd = false;
			}
			else
				ds750_007_027Row = (ds750_007._750_007Row)dataRows[0];

			this._objTrasferimentiEventHandler.ColorId.AddEventHandler(new DataRowBase[] { ds750_007_027Row });

			// These are always overwritten from the record. The counts are converted to short and
			// the amounts to long.
			ds750_007_027Row.S24_c1Num = Calcoli.ValShort(objTmp_X804_QuaR_ERow.X804_S24_c1Num);
			ds750_007_027Row.S24_c2Imp = Calcoli.ValLong(objTmp_X804_QuaR_ERow.X804_S24_c2Imp.ToString());
			ds750_007_027Row.S24_c3Num = Calcoli.ValShort(objTmp_X804_QuaR_ERow.X804_S24_c3Num);
			ds750_007_027Row.S24_c4Imp = Calcoli.ValLong(objTmp_X804_QuaR_ERow.X804_S24_c4Imp.ToString());
			ds750_007_027Row.S25_c1Num = Calcoli.ValShort(objTmp_X804_QuaR_ERow.X804_S25_c1Num);
			ds750_007_027Row.S25_c2Imp = Calcoli.ValLong(objTmp_X804_QuaR_ERow.X804_S25_c2Imp.ToString());
			ds750_007_027Row.S25_c3Num = Calcoli.ValShort(objTmp_X804_QuaR_ERow.X804_S25_c3Num);
			ds750_007_027Row.S25_c4Imp = Calcoli.ValLong(objTmp_X804_QuaR_ERow.X804_S25_c4Imp.ToString());
			
			if (ds750_007_027Row.AreaUpd)
			{
				if (ds750_007_027Row.RowState == DataRowState.Detached) objds750_007._750_007.Add_750_007Row(ds750_007_027Row);

				this._objTrasferimentiEventHandler.ColorId.ControllaForzaturaQuadro(ds750_007_027Row.ForzaQuadro, objds750_007);
				this._drQuadriCompilati750.RichS = "X";
				this._drQuadriCompilati750.CompRedd = "X";
				this._drQuadriCompilati750.Ricalcola750 = "X";
				this._shrmTipoDich = this._shrTipoDichiarazione;
				this._WriteChkListContab();
			}
			this._objTrasferimentiEventHandler.ColorId.RemoveEventHandler(new DataRowBase[] { ds750_007_027Row });
			#endregion

			// This runs once at the end, whatever happened above, except when the closed-section
			// return skips it.
			this._WriteDataChkListContab();
		}
		#endregion
	}
	#endregion
}

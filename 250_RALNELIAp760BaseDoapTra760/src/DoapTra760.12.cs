/*
 * Two private methods of DoapTra760 copy values from a source row of the temporary dataset
 * _dsTmpTraSC into typed target rows loaded through _objDsContanier, one target table per call
 * pattern. Each target goes through the same sequence: build search conditions, load, reuse the
 * first match or create a detached row keyed from _drAnagragrafica760, register the row with
 * ColorId's event handler, copy fields converted through Calcoli, then, if the row's AreaUpd is
 * true, attach it, run ControllaForzaturaQuadro, mark flags on _drQuadriCompilati760 and call
 * _WriteChkListContab. _QuaRD fills table "110". _QuaRE fills "015" and then "063", unless the
 * loaded "015" row is already marked closed. The conversion flags _bolFlagConversione and
 * _bolFlagConvDaFileTelem decide whether some fields are copied at all.
 */
#region Using directives
using System;
using System.Data;
using RALNELIA.p760.Base.Serv_PerSysTracont;
using Bridator.p760.Base.Serv_Persistenza;

using Bridator.Framework.Base.Serv_DefBase;
using Serv_DefBase = Bridator.Framework.Base.Serv_DefBase;
using Bridator.Framework.Base.Serv_Utility;
using RALNELIA.Framework.CS.Base.Serv_Utility;
#endregion

namespace RALNELIA.p760.Base.Doap_Tra760
{
    public partial class DoapTra760
    {
        /// <summary>
        /// Transfers an X818RDEnti source row into the "110" target row; dr must actually be an
        /// X818RDEntiRow, or the cast below throws InvalidCastException.
        /// </summary>
        private void _QuaRD(DataRow dr)
        {
            dsTmpTraSC.X818RDEntiRow drQ = (dsTmpTraSC.X818RDEntiRow)dr;
            dsTmpTraSC.X818RDEntiDataTable dtX018 = _dsTmpTraSC.X818RDEnti;
            Conditions colParametriRicerca;
            string strChiaveRicerca;
            ds760_110 dsQuadro760ToUse = new ds760_110();
            ds760_110._760_110Row drQuadro760;
            ds760_110._760_110DataTable tQuaTab = dsQuadro760ToUse._760_110;
            DataRow[] ddrRicercaQuadro;
            // _PrepareCondition fills the search conditions and key for this table name; Load then
            // returns the dataset to work on and, through ddrRicercaQuadro, the rows matching
            // them.
            _PrepareCondition(dsQuadro760ToUse._760_110.TableName, out colParametriRicerca, out strChiaveRicerca);
            dsQuadro760ToUse = (ds760_110)(_objDsContanier.Load(dsQuadro760ToUse, dsQuadro760ToUse._760_110.TableName, colParametriRicerca, strChiaveRicerca, out ddrRicercaQuadro, true));
            // A null or empty match list means no stored row exists yet, so a new one is built in
            // memory but not yet added to the table.
            if (ddrRicercaQuadro == null || ddrRicercaQuadro.Length == 0)
            {
                drQuadro760 = dsQuadro760ToUse._760_110.New_760_110Row();
                drQuadro760.ChiavePadre = this._drAnagragrafica760.KeyDic;
                drQuadro760.ChiaveCustom = "110";
                drQuadro760.Sys_NumArc = this._drAnagragrafica760.Sys_NumArc;
                // Int32.Parse throws FormatException or OverflowException unless KeyDic is a plain
                // integer string within Int32 range, e.g. "1234" gives 1234.
                drQuadro760.Sys_NumDic = Int32.Parse(drQuadro760.ChiavePadre);
                drQuadro760.AreaUpd = false;
            }
            else
                drQuadro760 = (ds760_110._760_110Row)ddrRicercaQuadro[0];

            // The handler is registered before any field is written and removed at the end of the
            // method, so every assignment in between is made while the row is registered.
            this._objTrasferimentiEventHandler.ColorId.AddEventHandler(new Serv_DefBase.DataRowBase[] { drQuadro760 });
            // Descriptions are overwritten for a new row, or for an existing one only when
            // X818_RipCodif is set and X818_CodifNew is not blank after trimming; a value of "   "
            // trims to empty, so the stored description is kept.
            if (drQuadro760.RowState == DataRowState.Detached || (drQ.X818_RipCodif && !string.IsNullOrEmpty(drQ.X818_CodifNew.Trim())))
            {
                drQuadro760.DesAtNew = drQ.X818_DesAtNew;
                drQuadro760.CodifNew = drQ.X818_CodifNew;
            }
			// Each amount is turned into a string and passed through Calcoli.ValLong before being
			// stored in the target column.
			drQuadro760.D10Prod = Calcoli.ValLong(drQ.X818_D10Prod.ToString());
			drQuadro760.D10Forn = Calcoli.ValLong(drQ.X818_D10Forn.ToString());
			drQuadro760.D10EnergiaRinnov = Calcoli.ValLong(drQ.X818_D10EnergiaRinnov.ToString());
			drQuadro760.D10CommPiante = Calcoli.ValLong(drQ.X818_D10CommPiante.ToString());
			drQuadro760.D10EnoOleo = Calcoli.ValLong(drQ.X818_D10EnoOleo.ToString());
            this._objTrasferimentiEventHandler.ColorId.SuspendHandler = true;
			drQuadro760.D10Agri = Calcoli.ValLong(drQ.X818_D10Agri.ToString());
			
            // A newly built row starts with AreaUpd false, so it reaches the table only if AreaUpd
            // has become true by this point; otherwise the detached row is simply dropped.
            if (drQuadro760.AreaUpd)
            {
                // Only a detached row is added, because adding a row that already belongs to the
                // table makes DataRowCollection.Add throw.
                if (drQuadro760.RowState == DataRowState.Detached)
                    dsQuadro760ToUse._760_110.Add_760_110Row(drQuadro760);
                
				this._objTrasferimentiEventHandler.ColorId.ControllaForzaturaQuadro(drQuadro760.Forza, dsQuadro760ToUse);
				this._drQuadriCompilati760.E_RichD = "X";
				this._drQuadriCompilati760.CompRedditi = "X";
				this._drQuadriCompilati760.Ricalcola760 = "X";

				// _shrmTipoDich is copied from _shrTipoDichiarazione immediately before
				// _WriteChkListContab runs, after the flags above have been set to "X".
				this._shrmTipoDich = this._shrTipoDichiarazione;
				this._WriteChkListContab();
			}
            this._objTrasferimentiEventHandler.ColorId.RemoveEventHandler(new Serv_DefBase.DataRowBase[] { drQuadro760 });
			// This runs whether or not AreaUpd was true, after the handler has been removed.
			this._WriteDataChkListContab();
		}

		/// <summary>
		/// Transfers an X807REEnti source row into two targets, "015" and then "063"; dr must
		/// actually be an X807REEntiRow, or the cast throws.
		/// </summary>
		private void _QuaRE(DataRow dr)
		{
            dsTmpTraSC.X807REEntiRow drQ = (dsTmpTraSC.X807REEntiRow)dr;
            dsTmpTraSC.X807REEntiDataTable dtX807 = _dsTmpTraSC.X807REEnti;
            Conditions colParametriRicerca;
            string strChiaveRicerca;
            ds760_015 dsQuadro760ToUse = new ds760_015();
            ds760_015._760_015Row drQuadro760;
            ds760_015._760_015DataTable tQuaTab = dsQuadro760ToUse._760_015;
            DataRow[] ddrRicercaQuadro;
            _PrepareCondition(dsQuadro760ToUse._760_015.TableName, out colParametriRicerca, out strChiaveRicerca);
            dsQuadro760ToUse = (ds760_015)(_objDsContanier.Load(dsQuadro760ToUse, dsQuadro760ToUse._760_015.TableName, colParametriRicerca, strChiaveRicerca, out ddrRicercaQuadro, true));
            if (ddrRicercaQuadro == null || ddrRicercaQuadro.Length == 0)
            {
                drQuadro760 = dsQuadro760ToUse._760_015.New_760_015Row();
                drQuadro760.ChiavePadre = this._drAnagragrafica760.KeyDic;
                drQuadro760.ChiaveCustom = "015";
                drQuadro760.Sys_NumArc = this._drAnagragrafica760.Sys_NumArc;
                drQuadro760.Sys_NumDic = Int32.Parse(drQuadro760.ChiavePadre);
                drQuadro760.AreaUpd = false;
            }
            else
                drQuadro760 = (ds760_015._760_015Row)ddrRicercaQuadro[0];

			// A stored "015" row marked "X" is left untouched: only _intFlagQuadroChiuso is set to
			// 20, and neither the "063" target nor _WriteDataChkListContab is processed.
			if (drQuadro760.QuadroChiuso == "X")
			{
				this._intFlagQuadroChiuso = 20;
			}
			else
			{
				this._objTrasferimentiEventHandler.ColorId.AddEventHandler(new Serv_DefBase.DataRowBase[] { drQuadro760 });
				if (drQuadro760.RowState == DataRowState.Detached || (drQ.X807_RipCodif && !string.IsNullOrEmpty(drQ.X807_CodifNew.Trim())))
				{
					drQuadro760.DesAtNew = drQ.X807_DesAtNew;
					drQuadro760.CodifNew = drQ.X807_CodifNew;
				}

				// CausaEsclStudi is copied for a new row or when X807_TraStudi is set, with
				// SuspendHandler true only around this single assignment.
				if (drQuadro760.RowState == DataRowState.Detached || drQ.X807_TraStudi)
				{
					this._objTrasferimentiEventHandler.ColorId.SuspendHandler = true;
					drQuadro760.CausaEsclStudi = Calcoli.ValShort(drQ.X807_CausaEsclStudi.ToString());
					this._objTrasferimentiEventHandler.ColorId.SuspendHandler = false;
				}

				if (drQuadro760.RowState == DataRowState.Detached || drQ.X807_VarAtt)
				{
					// The activity address fields are copied only when _bolFlagConversione is
					// false or _bolFlagConvDaFileTelem is true; in any other case the row keeps
					// its existing values.
					if (!this._bolFlagConversione || this._bolFlagConvDaFileTelem)
					{
						drQuadro760.CodCom = drQ.X807_CodCom;
						drQuadro760.ComAt = drQ.X807_ComAt;
						drQuadro760.ProAt = drQ.X807_ProAt;
						drQuadro760.IndAt = drQ.X807_IndAt;
						drQuadro760.CapAt = drQ.X807_CapAt;
					}
				}

				drQuadro760.E2 = Calcoli.ValLong(drQ.X807_E2.ToString());
				drQuadro760.E3 = Calcoli.ValLong(drQ.X807_E3.ToString());
				drQuadro760.E4 = Calcoli.ValLong(drQ.X807_E4.ToString());
				drQuadro760.E7Quote = Calcoli.ValLong(drQ.X807_E7Quote.ToString());
				drQuadro760.E7Magg = Calcoli.ValLong(drQ.X807_E7Magg.ToString());
				drQuadro760.E7Magg_29 = Calcoli.ValLong(drQ.X807_E7Magg_29.ToString());
				drQuadro760.E8Oneri = Calcoli.ValLong(drQ.X807_E8Oneri.ToString());
				drQuadro760.E8Magg = Calcoli.ValLong(drQ.X807_E8Magg.ToString());
				drQuadro760.E8Magg_29 = Calcoli.ValLong(drQ.X807_E8Magg_29.ToString());
				drQuadro760.E9 = Calcoli.ValLong(drQ.X807_E9.ToString());
				drQuadro760.E10AltreSpe = Calcoli.ValLong(drQ.X807_E10AltreSpe.ToString());
				drQuadro760.E10DiCuiBeni = Calcoli.ValLong(drQ.X807_E10DiCuiBeni.ToString());
				drQuadro760.E11 = Calcoli.ValLong(drQ.X807_E11.ToString());
				drQuadro760.E12 = Calcoli.ValLong(drQ.X807_E12.ToString());
				drQuadro760.E12DiCui = Calcoli.ValLong(drQ.X807_E12DiCui.ToString());
				drQuadro760.E13 = Calcoli.ValLong(drQ.X807_E13.ToString());
				drQuadro760.E14 = Calcoli.ValLong(drQ.X807_E14.ToString());
				drQuadro760.E15Altre = Calcoli.ValLong(drQ.X807_E15Altre.ToString());
				drQuadro760.E15SpeseAdd = Calcoli.ValLong(drQ.X807_E15SpeseAdd.ToString());
				drQuadro760.E16Man = Calcoli.ValLong(drQ.X807_E16Man.ToString());
				drQuadro760.E16Altre = Calcoli.ValLong(drQ.X807_E16Altre.ToString());
				drQuadro760.E17SpeAlbMan = Calcoli.ValLong(drQ.X807_E17SpeAlbMan.ToString());
				drQuadro760.E17AltreSpe = Calcoli.ValLong(drQ.X807_E17AltreSpe.ToString());
				drQuadro760.E17SpeServizi = Calcoli.ValLong(drQ.X807_E17SpeServizi.ToString());
				drQuadro760.E18 = Calcoli.ValLong(drQ.X807_E18.ToString());
				drQuadro760.E19Altro = Calcoli.ValLong(drQ.X807_E19Altro.ToString());
				drQuadro760.E19Costi = Calcoli.ValLong(drQ.X807_E19Costi.ToString());
				drQuadro760.E19IMU = Calcoli.ValLong(drQ.X807_E19IMU.ToString());

                drQuadro760.E24 = Calcoli.ValLong(drQ.X807_E24.ToString());

                // The per-year _17 to _21 values follow the same conversion condition as the
                // address fields, while the _22 pair below is always copied.
                if (!this._bolFlagConversione || this._bolFlagConvDaFileTelem)
                {
                    drQuadro760.C_GGPeriodo_17 = Calcoli.ValShort(drQ.X807_C_GGPeriodo_17);
                    drQuadro760.C_GGPeriodo_18 = Calcoli.ValShort(drQ.X807_C_GGPeriodo_18);
                    drQuadro760.C_GGPeriodo_19 = Calcoli.ValShort(drQ.X807_C_GGPeriodo_19);
                    drQuadro760.C_GGPeriodo_20 = Calcoli.ValShort(drQ.X807_C_GGPeriodo_20);
                    drQuadro760.C_GGPeriodo_21 = Calcoli.ValShort(drQ.X807_C_GGPeriodo_21);

                    drQuadro760.C_Cos5_17 = drQ.X807_C_Cos5_17;
                    drQuadro760.C_Cos5_18 = drQ.X807_C_Cos5_18;
                    drQuadro760.C_Cos5_19 = drQ.X807_C_Cos5_19;
                    drQuadro760.C_Cos5_20 = drQ.X807_C_Cos5_20;
                    drQuadro760.C_Cos5_21 = drQ.X807_C_Cos5_21;

                    drQuadro760.C_Spe5_17 = drQ.X807_C_Spe5_17;
                    drQuadro760.C_Spe5_18 = drQ.X807_C_Spe5_18;
                    drQuadro760.C_Spe5_19 = drQ.X807_C_Spe5_19;
                    drQuadro760.C_Spe5_20 = drQ.X807_C_Spe5_20;
                    drQuadro760.C_Spe5_21 = drQ.X807_C_Spe5_21;
                }
                drQuadro760.C_Cos5_22 = drQ.X807_C_Cos5_22;
                drQuadro760.C_Spe5_22 = drQ.X807_C_Spe5_22;

				drQuadro760.S44 = Calcoli.ValLong(drQ.X807_S44.ToString());
				drQuadro760.S45 = Calcoli.ValLong(drQ.X807_S45.ToString());
				drQuadro760.S46 = Calcoli.ValLong(drQ.X807_S46.ToString());

				// SuspendHandler is true only while E5Perd and E11CoCoCo are written and is set
				// back to false right after.
				this._objTrasferimentiEventHandler.ColorId.SuspendHandler = true;
				drQuadro760.E5Perd = Calcoli.ValLong(drQ.X807_E5Perd.ToString());
				drQuadro760.E11CoCoCo = Calcoli.ValLong(drQ.X807_E11CoCoCo.ToString());


				this._objTrasferimentiEventHandler.ColorId.SuspendHandler = false;
				drQuadro760.H_ValBeniStr = Calcoli.ValLong(drQ.X807_H_ValBeniStr.ToString());

				// EsenteIva is converted through Tracont.OkBarr rather than Calcoli.
				drQuadro760.EsenteIva = Tracont.OkBarr(drQ.X807_EsenteIva);
				// When the flag is "X" these four amounts are not written, so a loaded row keeps
				// its stored values and a new row keeps its defaults.
				if (this._drQuadriCompilati760.ChkLst_TraIvaYes != "X") // Non trasmissione imponibile Iva
				{
					drQuadro760.VolAff = Calcoli.ValLong(drQ.X807_VolAff.ToString()); // E9
					drQuadro760.AltreOp = Calcoli.ValLong(drQ.X807_AltreOp.ToString()); // E16
					drQuadro760.Iva = Calcoli.ValLong(drQ.X807_Iva.ToString()); // E17 + G18
					drQuadro760.AltraIva = Calcoli.ValLong(drQ.X807_AltraIva.ToString()); // E17
				}
				// These three amounts are copied regardless of the ChkLst_TraIvaYes flag.
				drQuadro760.SplitPayment = Calcoli.ValLong(drQ.X807_SplitPayment.ToString()); // G19
				drQuadro760.IvaDiCuiAnniPrec = Calcoli.ValLong(drQ.X807_IvaDiCuiAnniPrec.ToString()); // G20
				drQuadro760.IvaDiCuiAnnoCorr = Calcoli.ValLong(drQ.X807_IvaDiCuiAnnoCorr.ToString()); // G21

				/* 3.10.109 EMENDAMENTO */
				drQuadro760.G17_StudiB = Calcoli.ValLong(drQ.X807_G17_StudiB.ToString());
				drQuadro760.G19_StudiC = Calcoli.ValLong(drQ.X807_G19_StudiC.ToString());


				// The "015" section is added, checked and flagged only when AreaUpd is true. Bridator
				// handler is always removed afterwards.
				if (drQuadro760.AreaUpd)
				{
					if (drQuadro760.RowState == DataRowState.Detached)
						dsQuadro760ToUse._760_015.Add_760_015Row(drQuadro760);

					this._objTrasferimentiEventHandler.ColorId.ControllaForzaturaQuadro(drQuadro760.ForzaDati, dsQuadro760ToUse);

					this._drQuadriCompilati760.E_RichE = "X";
					this._drQuadriCompilati760.CompRedditi = "X";
					this._drQuadriCompilati760.Ricalcola760 = "X";

					this._shrmTipoDich = this._shrTipoDichiarazione;
					this._WriteChkListContab();
				}
				// Removing the "015" handler here, before the "063" row is loaded, keeps the two
				// registrations from overlapping.
				this._objTrasferimentiEventHandler.ColorId.RemoveEventHandler(new Serv_DefBase.DataRowBase[] { drQuadro760 });

				// The second target reuses colParametriRicerca and strChiaveRicerca, which
				// _PrepareCondition overwrites for the "063" table name.
				ds760_063 dsQuadro760ToUse1 = new ds760_063();
				ds760_063._760_063Row drQuadro76012;
				ds760_063._760_063DataTable t76012 = dsQuadro760ToUse1._760_063;
				DataRow[] dr760012;
				_PrepareCondition(dsQuadro760ToUse1._760_063.TableName, out colParametriRicerca, out strChiaveRicerca);
                dsQuadro760ToUse1 = (ds760_063)(this._objDsContanier.Load(dsQuadro760ToUse1, dsQuadro760ToUse1._760_063.TableName, colParametriRicerca, strChiaveRicerca, out dr760012, true));
				// Same creation rule as for "015": a missing row is built detached with key "063"
				// and AreaUpd false.
				if (dr760012 == null || dr760012.Length == 0)
				{
					drQuadro76012 = dsQuadro760ToUse1._760_063.New_760_063Row();
					drQuadro76012.ChiavePadre = this._drAnagragrafica760.KeyDic;
					drQuadro76012.ChiaveCustom = "063";
					drQuadro76012.Sys_NumArc = this._drAnagragrafica760.Sys_NumArc;
					drQuadro76012.Sys_NumDic = Int32.Parse(drQuadro76012.ChiavePadre);
					drQuadro76012.AreaUpd = false;
				}
				else
					drQuadro76012 = (ds760_063._760_063Row)dr760012[0];

				// The "063" row is registered with the handler before its S14 and S15 counts and
				// amounts are written.
				this._objTrasferimentiEventHandler.ColorId.AddEventHandler(new Serv_DefBase.DataRowBase[] { drQuadro76012 });



				drQuadro76012.S14_c1Num = Calcoli.ValShort(drQ.X807_S14_c1Num);
				drQuadro76012.S14_c2Imp = Calcoli.ValLong(drQ.X807_S14_c2Imp.ToString());
				drQuadro76012.S14_c3Num = Calcoli.ValShort(drQ.X807_S14_c3Num);
				drQuadro76012.S14_c4Imp = Calcoli.ValLong(drQ.X807_S14_c4Imp.ToString());

				drQuadro76012.S15_c1Num = Calcoli.ValShort(drQ.X807_S15_c1Num);
				drQuadro76012.S15_c2Imp = Calcoli.ValLong(drQ.X807_S15_c2Imp.ToString());
				drQuadro76012.S15_c3Num = Calcoli.ValShort(drQ.X807_S15_c3Num.ToString());
				drQuadro76012.S15_c4Imp = Calcoli.ValLong(drQ.X807_S15_c4Imp.ToString());

				// As above, a new "063" row is attached, checked and flagged only when AreaUpd is
				// true; E_RichProOneri is the flag set for this target.
				if (drQuadro76012.AreaUpd)
				{
					if (drQuadro76012.RowState == DataRowState.Detached)
						dsQuadro760ToUse1._760_063.Add_760_063Row(drQuadro76012);

					this._objTrasferimentiEventHandler.ColorId.ControllaForzaturaQuadro(drQuadro76012.ForzaDati, dsQuadro760ToUse1);

					this._drQuadriCompilati760.E_RichProOneri = "X";
					this._drQuadriCompilati760.CompRedditi = "X";
					this._drQuadriCompilati760.Ricalcola760 = "X";

					this._shrmTipoDich = this._shrTipoDichiarazione;
					this._WriteChkListContab();
				}
				this._objTrasferimentiEventHandler.ColorId.RemoveEventHandler(new Serv_DefBase.DataRowBase[] { drQuadro76012 });
				// Reached only when the "015" row was not closed, after both targets have been
				// handled and their handlers removed.
				this._WriteDataChkListContab();
			}

		}
	}
}

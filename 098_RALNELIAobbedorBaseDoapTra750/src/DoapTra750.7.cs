#region V_812_T_K_BDR

using System;
using System.Data;
using System.Windows.Forms;
using RALNELIA.Framework.CS.Base.Serv_Utility_v3;
using RALNELIA.obbedor.Base.Serv_PerSysTracont;
using Bridator.Framework.Base.Serv_DefBase;
using Bridator.obbedor.Base.Serv_Persistenza;
using Bridator.Framework.Base.Acda_AccessoBase;

using Bridator.Framework.Base.Pres_Utenti;



#endregion

namespace RALNELIA.obbedor.Base.Doap_Tra750
{
    public partial class DoapTra750
    {
        #region Metodi Privati
		/// <summary>
		/// Builds a child 050 row under the given 049 row, with the tax code used as both key and
		/// value. The row is returned detached; the caller adds it to the table.
		/// </summary>
		private ds750_050._750_050Row _RetACFiglioNewRow(ds750_050 ds050, string pK_CodFis, ds750_049._750_049Row dr049)
		{
			ds750_050._750_050Row dr050 = ds050._750_050.New_750_050Row();
			dr050.ChiavePadreDic = _drAnagragrafica750.KeyDic;
			dr050.ChiavePadreCustom = "049";
			dr050.ChiavePadreMov = dr049.ChiaveMov;
			dr050.ChiaveCustom = "050";
			dr050.Sys_NumArc = _drAnagragrafica750.Sys_NumArc;
			// Sys_NumDic is the numeric form of the parent key, so "123" gives 123. A key that is
			// not all digits throws FormatException.
			dr050.Sys_NumDic = int.Parse(dr050.ChiavePadreDic);
			dr050.KeyCodFis = pK_CodFis;
			dr050.CodFis = pK_CodFis;
			return dr050;
		}

		/// <summary>
		/// Copies credits, advances and figures from one X814ACC row into sections 040, 023, 109
		/// and 034. Each section is loaded, created when missing, updated, and kept only if it
		/// changed.
		/// </summary>
		private void _QuadroAcc(DataRow dr)
		{
			#region Variabili locali
			dsTmpTraSP.X814ACCRow drQuadro814;
			dsTmpTraSP.X814ACCDataTable dtQuadro814;

			#region Quadro 40
			Form040DataSet dsQuadro040;
			Form040DataSet._750_040Row dr040;
			DataRow[] drs040;
			Form040DataSet._750_040DataTable dt040;


			dsQuadro040 = new Form040DataSet();
			dt040 = dsQuadro040._750_040;
			Conditions conditions;
			string filter;
			_PrepareCondition(dsQuadro040._750_040.TableName, out conditions, out filter);

			dsQuadro040 = (Form040DataSet)_objDsContanier.Load(dsQuadro040, dsQuadro040._750_040.TableName, conditions, filter, out drs040, true);

			#endregion
			#region Quadro 23
			ds750_023 dsQuadro023;
			ds750_023._750_023Row dr023;
			DataRow[] drs023;
			ds750_023._750_023DataTable dt023;


			dsQuadro023 = new ds750_023();
			dt023 = dsQuadro023._750_023;
			_PrepareCondition(dsQuadro023._750_023.TableName, out conditions, out filter);

			dsQuadro023 = (ds750_023)_objDsContanier.Load(dsQuadro023, dsQuadro023._750_023.TableName, conditions, filter, out drs023, true);
			#endregion

			#region Quadro 109
			ds750_109 dsQuadro109;
			ds750_109._750_109Row dr109;
			DataRow[] drs109;
			ds750_109._750_109DataTable dt109;


			dsQuadro109 = new ds750_109();
			dt109 = dsQuadro109._750_109;
			_PrepareCondition(dsQuadro109._750_109.TableName, out conditions, out filter);

			dsQuadro109 = (ds750_109)_objDsContanier.Load(dsQuadro109, dsQuadro109._750_109.TableName, conditions, filter, out drs109, true);
			#endregion

			#region Quadro 34
			ds750_034 dsQuadro034;
			ds750_034._750_034Row dr034;
			DataRow[] drs034;
			ds750_034._750_034DataTable dt034;


			dsQuadro034 = new ds750_034();
			dt034 = dsQuadro034._750_034;
			_PrepareCondition(dsQuadro034._750_034.TableName, out conditions, out filter);

			dsQuadro034 = (ds750_034)_objDsContanier.Load(dsQuadro034, dsQuadro034._750_034.TableName, conditions, filter, out drs034, true);
			#endregion
			#endregion

			drQuadro814 = (dsTmpTraSP.X814ACCRow)dr;

			dtQuadro814 = _dsTmpTraSP.X814ACC;

            #region Quadro 40
			if (drs040 == null || drs040.Length == 0)
			{
				//Crea nuovo rigo 040
				dr040 = dsQuadro040._750_040.New_750_040Row();
				dr040.ChiavePadre = _drAnagragrafica750.KeyDic;
				dr040.ChiaveCustom = "040";
				dr040.Sys_NumArc = _drAnagragrafica750.Sys_NumArc;
				dr040.Sys_NumDic = int.Parse(dr040.ChiavePadre);
                ((DataRowBase) dr040).AreaUpd = false;
			}
			else
				dr040 = (Form040DataSet._750_040Row)drs040[0];
			
			// The handler is attached before any field is written and removed at the end of the
			// section. Every write in between goes through it.
			_objTrasferimentiEventHandler.ColorId.AddEventHandler(new DataRowBase[] { dr040 });
            #region IR24
		    // X814_TraCre set means the credits are not transferred, and the field keeps bridator
		    // stored value.
		    if (!drQuadro814.X814_TraCre) 
                dr040.IR24 = Calcoli.ValLong(drQuadro814.X814_IR24.ToString());
            #endregion
            #region Acconti
			// X814_TraAcc set means the advances and their reductions are left as they are.
			if (!drQuadro814.X814_TraAcc)
			{
				dr040.IAccDovIR = drQuadro814.X814_IQ_ImpVer_1;
				dr040.IIAccDovIR = drQuadro814.X814_IQ_ImpVer_2;
				// Data from the telematic file counts the due advances as already paid, so the
				// same amounts also go into the paid fields.
				if (_bolFlagDaFileTelem)
				{
					dr040.IAccVerIR = drQuadro814.X814_IQ_ImpVer_1;
					dr040.IIAccVerIR = drQuadro814.X814_IQ_ImpVer_2;
				}
				dr040.AltRegImposta = Calcoli.ValLong(drQuadro814.X814_IQ_RidAcc_1.ToString());
				dr040.AltRegTotImpo = Calcoli.ValLong(drQuadro814.X814_IQ_RidAcc_2.ToString());
				dr040.AltRegAccoRid = Calcoli.ValLong(drQuadro814.X814_IQ_RidAcc_3.ToString());

			}
            #endregion

			// An existing row that nothing changes leaves the recalculation flags and the
			// checklist as they were.
			if (((DataRowBase)dr040).AreaUpd)
			{
				// Detached means the row was built above and is not in the table yet, so a row is
				// inserted only when something actually changed.
				if (dr040.RowState == DataRowState.Detached)
				{
					// Only rows inserted by this transfer get TipoIns 2; existing 040 rows keep
					// their value.
					dr040.TipoIns = 2;
						dsQuadro040._750_040.Add_750_040Row(dr040);
				}

				_objTrasferimentiEventHandler.ColorId.ControllaForzaturaQuadro(dr040.ForzaQuadro, dsQuadro040);
				_drQuadriCompilati750.RichIrap = "X";
				_drQuadriCompilati750.Ricalcola750 = "X";
				// Section 040 feeds the IRAP return type and request flag, while the other
				// sections set _shrmTipoDich.
				_shrmTipoDich_Irap = _shrTipoDichiarazione;

				_WriteChkListContab();
			}
			_objTrasferimentiEventHandler.ColorId.RemoveEventHandler(new DataRowBase[] { dr040 });
            #endregion

            #region Quadro 23
		    if (drs023 == null || drs023.Length == 0)
		    {
		        //Crea nuovo rigo 023
		        dr023 = dsQuadro023._750_023.New_750_023Row();
		        dr023.ChiavePadre = _drAnagragrafica750.KeyDic;
		        dr023.ChiaveCustom = "023";
		        dr023.Sys_NumArc = _drAnagragrafica750.Sys_NumArc;
		        dr023.Sys_NumDic = int.Parse(dr023.ChiavePadre);
                ((DataRowBase) dr023).AreaUpd = false;
		    }
		    else
		        dr023 = (ds750_023._750_023Row) drs023[0];

		    _objTrasferimentiEventHandler.ColorId.AddEventHandler(new DataRowBase[] {dr023});
		    #region F24
		    if (!drQuadro814.X814_TraCre) 
                dr023.Q49EccF24 = Calcoli.ValLong(drQuadro814.X814_Q49EccF24.ToString());
		    #endregion
		    #region Acconti
		    if (!drQuadro814.X814_TraAcc)
		    {
		        dr023.Q49IAccdovuto = drQuadro814.X814_Q49IAccdovuto;
		        dr023.Q49IIAccdovuto = drQuadro814.X814_Q49IIAccdovuto;
		        if (_bolFlagDaFileTelem)
		        {
		            dr023.Q49IAccver = drQuadro814.X814_Q49IAccdovuto;
		            dr023.Q49IIAccver = drQuadro814.X814_Q49IIAccdovuto;
		        }
		    }
		    #endregion

		    if (((DataRowBase) dr023).AreaUpd)
		    {
		        if (dr023.RowState == DataRowState.Detached)
		            dsQuadro023._750_023.Add_750_023Row(dr023);

		        _objTrasferimentiEventHandler.ColorId.ControllaForzaturaQuadro(dr023.ForzaQuadro, dsQuadro023);
		        _drQuadriCompilati750.RichQ = "X";
		        _drQuadriCompilati750.Ricalcola750 = "X";
		        _shrmTipoDich = _shrTipoDichiarazione;
		        _WriteChkListContab();
		    }
		    _objTrasferimentiEventHandler.ColorId.RemoveEventHandler(new DataRowBase[] {dr023});
            #endregion

            #region Quadro 109
		    if (drs109 == null || drs109.Length == 0)
		    {
		        //Crea nuovo rigo 109
		        dr109 = dsQuadro109._750_109.New_750_109Row();
		        dr109.ChiavePadre = _drAnagragrafica750.KeyDic;
		        dr109.ChiaveCustom = "109";
		        dr109.Sys_NumArc = _drAnagragrafica750.Sys_NumArc;
		        dr109.Sys_NumDic = int.Parse(dr109.ChiavePadre);
                ((DataRowBase) dr109).AreaUpd = false;
		    }
		    else
		        dr109 = (ds750_109._750_109Row) drs109[0];

		    _objTrasferimentiEventHandler.ColorId.AddEventHandler(new DataRowBase[] {dr109});
		    if (!drQuadro814.X814_TraCre) 
                dr109.T103c1 = Calcoli.ValLong(drQuadro814.X814_T103c1.ToString());


		    if (((DataRowBase) dr109).AreaUpd)
		    {
		        if (dr109.RowState == DataRowState.Detached)
		            dsQuadro109._750_109.Add_750_109Row(dr109);

		        _objTrasferimentiEventHandler.ColorId.ControllaForzaturaQuadro(dr109.ForzaQuadro, dsQuadro109);
		        _drQuadriCompilati750.RichT = "X";
		        _drQuadriCompilati750.Ricalcola750 = "X";
		        _shrmTipoDich = _shrTipoDichiarazione;
		        _WriteChkListContab();
		    }

		    _objTrasferimentiEventHandler.ColorId.RemoveEventHandler(new DataRowBase[] {dr109});
            #endregion

            #region Quadro 34
		    if (drs034 == null || drs034.Length == 0)
		    {
		        //Crea nuovo rigo 034
		        dr034 = dsQuadro034._750_034.New_750_034Row();
		        dr034.ChiavePadre = _drAnagragrafica750.KeyDic;
		        dr034.ChiaveCustom = "034";
		        dr034.Sys_NumArc = _drAnagragrafica750.Sys_NumArc;
		        dr034.Sys_NumDic = int.Parse(dr034.ChiavePadre);
                ((DataRowBase) dr034).AreaUpd = false;
            }
		    else
		        dr034 = (ds750_034._750_034Row) drs034[0];

		    _objTrasferimentiEventHandler.ColorId.AddEventHandler(new DataRowBase[] {dr034});

		    if (!drQuadro814.X814_TraCre) 
                dr034.X51DiCui = Calcoli.ValLong(drQuadro814.X814_X51DiCui.ToString());


		    if (((DataRowBase) dr034).AreaUpd)
		    {
		        if (dr034.RowState == DataRowState.Detached)
		            dsQuadro034._750_034.Add_750_034Row(dr034);

		        _objTrasferimentiEventHandler.ColorId.ControllaForzaturaQuadro(dr034.ForzaQuadro, dsQuadro034);
		        _drQuadriCompilati750.RichX = "X";
		        _drQuadriCompilati750.Ricalcola750 = "X";
		        _shrmTipoDich = _shrTipoDichiarazione;
		        _WriteChkListContab();
		    }
		    _objTrasferimentiEventHandler.ColorId.RemoveEventHandler(new DataRowBase[] {dr034});
		    #endregion
            
			// The per-section checklist write runs once for each changed section; this data write
			// runs once after all four.
			_WriteDataChkListContab();
		}
		private void ProcessRxQuadro(DataRow dr)
		{
			dsTmpTraSP.X817RXRow drQuadroRX;

			drQuadroRX = (dsTmpTraSP.X817RXRow)dr;
			_drQuadriCompilati750.CompVO = Tracont.OkBarr(drQuadroRX.X817_CompVO);
		}

		/// <summary>
		/// Copies activity codes and income figures from one X815RD row into section 110, following
		/// the same create, update and save-if-changed pattern.
		/// </summary>
		private void ProcessRdQuadro(DataRow dr)
		{
			#region Variabili locali
			dsTmpTraSP.X815RDRow drQuadro815;
			dsTmpTraSP.X815RDDataTable dtQuadro815;

			#region Quadro D
			ds750_110 dsQuadro110;
			ds750_110._750_110Row dr110;
			DataRow[] drs110;
			ds750_110._750_110DataTable dt110;

			Conditions conditions;
			string filter;
			dsQuadro110 = new ds750_110();
			dt110 = dsQuadro110._750_110;
			_PrepareCondition(dsQuadro110._750_110.TableName, out conditions, out filter);

			dsQuadro110 = (ds750_110)_objDsContanier.Load(dsQuadro110, dsQuadro110._750_110.TableName, conditions, filter, out drs110, true);
			#endregion
		
			#endregion

			drQuadro815 = (dsTmpTraSP.X815RDRow)dr;
			dtQuadro815 = _dsTmpTraSP.X815RD;
            #region Quadro.110
		    if (drs110 == null || drs110.Length == 0)
            {
                //Crea nuovo rigo 110
                dr110 = dsQuadro110._750_110.New_750_110Row();
                dr110.ChiavePadre = _drAnagragrafica750.KeyDic;
                dr110.ChiaveCustom = "110";
                dr110.Sys_NumArc = _drAnagragrafica750.Sys_NumArc;
                dr110.Sys_NumDic = int.Parse(dr110.ChiavePadre);
                ((DataRowBase) dr110).AreaUpd = false;

            }
            else
            {
                dr110 = (ds750_110._750_110Row)drs110[0];
            }
			_objTrasferimentiEventHandler.ColorId.AddEventHandler(new DataRowBase[] { dr110 });
			// && binds tighter than ||, so a new row always takes the activity code and
			// description, while an existing row takes them only when X815_RipCodif is set and the
			// trimmed new code is not empty.
			if (dr110.RowState == DataRowState.Detached ||
				drQuadro815.X815_RipCodif && !string.IsNullOrEmpty(drQuadro815.X815_CodifNew.Trim()))
			{
				dr110.DesAtNew = drQuadro815.X815_DesAtNew;
				dr110.CodifNew = drQuadro815.X815_CodifNew;
			}
			// Only the six income figures below are written with the handler suspended; the
			// activity code above is written while it is active. Keep the resume right after the
			// last figure so later sections are not affected.
			_objTrasferimentiEventHandler.ColorId.SuspendHandler = true;
			dr110.D10Prod = Calcoli.ValLong(drQuadro815.X815_D10Prod.ToString());
			dr110.D10Forn = Calcoli.ValLong(drQuadro815.X815_D10Forn.ToString());
			dr110.D10EnergiaRinnov = Calcoli.ValLong(drQuadro815.X815_D10EnergiaRinnov.ToString());
			dr110.D10EnoOleo = Calcoli.ValLong(drQuadro815.X815_D10EnoOleo.ToString());
			dr110.RitAcc = Calcoli.ValLong(drQuadro815.X815_RitAcc.ToString());
			dr110.D10Agri = Calcoli.ValLong(drQuadro815.X815_D10Agri.ToString());
			_objTrasferimentiEventHandler.ColorId.SuspendHandler = false;

			if (((DataRowBase)dr110).AreaUpd)
			{
				if (dr110.RowState == DataRowState.Detached)
					dsQuadro110._750_110.Add_750_110Row(dr110);

				_objTrasferimentiEventHandler.ColorId.ControllaForzaturaQuadro(dr110.Forza, dsQuadro110);
				_drQuadriCompilati750.RichD = "X";
				// Besides the section request, section 110 also marks the income as filled in.
				_drQuadriCompilati750.CompRedd = "X";
				_drQuadriCompilati750.Ricalcola750 = "X";
				_shrmTipoDich = _shrTipoDichiarazione;
			_WriteChkListContab();
			}
			_objTrasferimentiEventHandler.ColorId.RemoveEventHandler(new DataRowBase[] { dr110 });
            #endregion

			_WriteDataChkListContab();

		}
        #endregion
    }
}

using System;
using System.Data.SqlClient;
using RALNELIA.Framework.CS.Base.Serv_Utility_v3;
using System.Windows.Forms;
using Bridator.Framework.Base.Pres_Utenti;
using Bridator.Framework.Base.Acda_Accesso;
using Bridator.obbedor.Base.Serv_Persistenza;

namespace RALNELIA.obbedor.Base.Doap_Tra750
{
	public partial class DoapTra750
	{
		#region ExtCercaCTB
		/// <summary>
		/// Returns the accounting company code, or "" when the program, the user's rights, the
		/// archive or the fiscal year checks fail.
		/// </summary>
		private string _ExtCercaDichCTB()
		{
			string strCodAzienda = "";
			bool toReturn = true;
            if (_clsNet == null) return "";
			
			if (toReturn)
				toReturn = _GetTabParamOK();

			if(toReturn)
				toReturn = _drAnagragrafica750.KeyCodFis.Trim().Length > 0;

			dynamic objFormProg = SHRGestioneUtenti.GetProg(SHRGestioneUtenti.Procedure.Gestione_CONTAB, 0, "");
			if((objFormProg.Show && !objFormProg.PathRoot && !objFormProg.External) || (objFormProg.External && _shrFormCount > 2))
				toReturn = true;
			else
				toReturn = false;

			if(toReturn)
				toReturn = Utils.QppDirExist(objFormProg.Drive + objFormProg.CompletePath);

			if(toReturn)
				toReturn = SHRGestioneUtenti.ProgUtenteAbilitato(SHRGestioneUtenti.Procedure.Gestione_CONTAB, 0, false);

			if(toReturn)
			{
				// A single database holds the company table; otherwise the company archive is a
				// separate database.
				if (_objDbConfig.DbUnico)
				{
					toReturn = AcdaDataBase.ExistTable("T001Aziende", _objDbConfig.NomeDbUnico);
				}
				else
				{
					toReturn = AcdaDataBase.ExistDataBase("ITCONTABTAB");
				}
			}

			if (toReturn)
				strCodAzienda = _ExtCercaCTB();

			return strCodAzienda;
		}

		private string _ExtCercaCTB()
		{
			string strCodAzienda = "";
			string strSQL;
			bool toReturn = true;
			// Positions 1–16 hold the tax code and position 17 the sub-instance letter. A
			// 16-character code pads to a blank 17th character, which matches a blank or NULL
			// A001_SubIns.
			string strCodFisRic = _drAnagragrafica750.KeyCodFis.PadRight(17);

			if(_dsResult_ExtCercaCTB == null)
			{

				strSQL = "SELECT TabAna.*, TabCtb.* FROM " 
					   + _PrepareTable("ITANAGRAARC", "A001DatiAnagrafica")
					   + " AS TabAna INNER JOIN " 
					   + _PrepareTable("ITCONTABTAB", "T001Aziende")
					   + " AS TabCtb ON TabAna.PK_NumIdAna = TabCtb.T001_NumIdAna "
					   + "WHERE TabAna.A001_CodFis = '" + strCodFisRic.Left(16).Replace("'", "''") + "' ";

				if (strCodFisRic.Right(1) != " ")
					strSQL += "AND TabAna.A001_SubIns = '" + strCodFisRic.Right(1).Replace("'", "''") + "'";
				else
					strSQL += "AND (TabAna.A001_SubIns = ' ' OR TabAna.A001_SubIns IS NULL)";


				_dsResult_ExtCercaCTB = new Bridator.Framework.Base.Acda_AccessoBase.ComandiDB().EseguiAggregazione(_objDbConfig.DbUnico ? _objDbConfig.NomeDbUnico : "ITANAGRAARC", strSQL);
			}

			if(_dsResult_ExtCercaCTB == null || _dsResult_ExtCercaCTB.Tables.Count == 0 || _dsResult_ExtCercaCTB.Tables[0].Rows.Count == 0)
				toReturn = false;

			// More than one matching company yields an empty code, the same as no match.
			if(toReturn)
				toReturn = _dsResult_ExtCercaCTB.Tables[0].Rows.Count == 1;

			if(toReturn)
			{
				strCodAzienda = _dsResult_ExtCercaCTB.Tables[0].Rows[0]["PK_CodiceAzienda"].ToString();
				// -> verifica che l'azienda sia stata elaborata entro il termine di termine della dichiarazione dei redditi
				if (!_ControlloAziendaCTB(strCodAzienda)) strCodAzienda = "";
			}
					

			return strCodAzienda;
		}

		private bool _ControlloAziendaCTB(string strAzienda)
		{
			bool toReturn = true;
            string strSQL;

            // The query runs only once. Later calls reuse the cached dataset.
            if (_dsResult_ControlloAziendaCTB == null)
			{

				// Selects fiscal years ending between 1 May of the previous year and 30 December
				// of the current year. Exactly one such year must exist.
				strSQL = "SELECT A050_ExpAutoSC, A050_Modello, A050_ExpExecuteCIData, A050_ExpAutoSCData "
						+"FROM " + _PrepareTable("ITCONTABARC-"+strAzienda, "A050Esercizi")
					    +" AS Tab50 WHERE Tab50.A050_DataFine >= " 
						+ _PrepareDate("01/05/" +CommonLibrary.Ambient.Anno_Prec)
						+" AND Tab50.A050_DataFine <= "
						+ _PrepareDate("30/12/" +CommonLibrary.Ambient.Anno_Corr)
						+ (_objDbConfig.DbUnico ? " AND Tab50.Pk_IdArc = "+strAzienda : "");

                _dsResult_ControlloAziendaCTB = new Bridator.Framework.Base.Acda_AccessoBase.ComandiDB().EseguiAggregazione(_objDbConfig.DbUnico ? _objDbConfig.NomeDbUnico : "ITCONTABARC-"+strAzienda, strSQL);
			}

			if(_dsResult_ControlloAziendaCTB == null || _dsResult_ControlloAziendaCTB.Tables.Count == 0 || _dsResult_ControlloAziendaCTB.Tables[0].Rows.Count == 0)
				toReturn = false;

			if(toReturn)
				toReturn = _dsResult_ControlloAziendaCTB.Tables[0].Rows.Count == 1;

			if(toReturn)
			{
				// A DBNull in this column makes the cast throw.
				toReturn = (bool)_dsResult_ControlloAziendaCTB.Tables[0].Rows[0]["A050_ExpAutoSC"];
			}

			if(toReturn)
			{
				toReturn = _dsResult_ControlloAziendaCTB.Tables[0].Rows[0]["A050_Modello"].ToString() == "5";
			}

			if(toReturn)
			{
				// When ChkLst_TraImpCalc is 2, the CI export date is compared; otherwise the
				// automatic SC export date is. A blank or MinValue date leaves the result true.
				if(_drQuadriCompilati750.ChkLst_TraImpCalc == (short)2)
				{
					// varifica anche la data ultimo invio
					String strData = _dsResult_ControlloAziendaCTB.Tables[0].Rows[0]["A050_ExpExecuteCIData"].ToString();
					if (!string.IsNullOrEmpty(strData.Trim()))
					{
						if ((DateTime)_dsResult_ControlloAziendaCTB.Tables[0].Rows[0]["A050_ExpExecuteCIData"] > DateTime.MinValue)
						toReturn = _CheckDataOraVar((DateTime)_dsResult_ControlloAziendaCTB.Tables[0].Rows[0]["A050_ExpExecuteCIData"], _drQuadriCompilati750.Var_DataContab, _drQuadriCompilati750.Var_OraContab);
					}								
							

				}
				else
				{
					String strData = _dsResult_ControlloAziendaCTB.Tables[0].Rows[0]["A050_ExpAutoSCData"].ToString();
					if (!string.IsNullOrEmpty(strData.Trim()))
					{
						if ((DateTime)_dsResult_ControlloAziendaCTB.Tables[0].Rows[0]["A050_ExpAutoSCData"] > DateTime.MinValue)
						toReturn = _CheckDataOraVar((DateTime)_dsResult_ControlloAziendaCTB.Tables[0].Rows[0]["A050_ExpAutoSCData"], _drQuadriCompilati750.Var_DataContab, _drQuadriCompilati750.Var_OraContab);
					}	

				}
			}

			return toReturn;
		}
		#endregion




	}
}

/*
 * Copies one source row of the temporary dataset into the row of table 040, loading the stored row
 * or building a new detached one when none is found. A closed quadro is left untouched and only
 * sets _intFlagQuadroChiuso to 19. Otherwise the event handler is attached and a shadow created
 * before any field changes, and both are released at the end. Whether the row is added and the
 * checklist flags are set depends on AreaUpd and _bolWriteQuaIrap.
 */
using System.Data;
using Bridator.Framework.Base.Serv_DefBase;
using RALNELIA.Framework.CS.Base.Serv_Utility;
using Bridator.p760.Base.Serv_Persistenza;
using RALNELIA.p760.Base.Serv_PerSysTracont;

namespace RALNELIA.p760.Base.Doap_Tra760
{
	public partial class DoapTra760
	{
		/// <summary>
		/// Expects dr to be an X804IQ2SocRow, otherwise the cast on the first line throws
		/// InvalidCastException.
		/// </summary>
		void _QuaIC2(DataRow dr)
		{
			var dr804 = (dsTmpTraSC.X804IQ2SocRow)dr;
			dsTmpTraSC.X804IQ2SocDataTable tb804 = _dsTmpTraSC.X804IQ2Soc;

			Conditions condizioni;
			string str;

			var ds040 = new ds760_040();
			ds760_040._760_040Row dr040;
			DataRow[] drs;
			ds760_040._760_040DataTable tbls040 = ds040._760_040;

			_PrepareCondition(ds040._760_040.TableName, out condizioni, out str); //<- procedura di preparazione comune a tutti i metodi
			// Load replaces ds040 and returns the matching rows in drs; only the first match is
			// used and any further rows are ignored.
			ds040 = (ds760_040)_objDsContanier.Load(ds040, ds040._760_040.TableName, condizioni, str, out drs, true);
			// The fallback row is detached and has AreaUpd false, so it reaches the table only if
			// AreaUpd is true by the write check further down.
			if (drs == null || drs.Length == 0) dr040 = _RetNewRigoIrap(ds040); //<- Restituisce una riga equivalente al tracciato
			else dr040 = (ds760_040._760_040Row)drs[0];

			if (dr040.QuadroChiuso == "X")
			{
				//Quadro chiuso
				_intFlagQuadroChiuso = 19;
			}
			else
			{
				//Opzione generica da applicare a tutti campi del quadro <- per forzare o meno la compilazione dei rigo successivamente alla conversione
				dr040.CodSog = 1;
				// The handler is attached and the shadow created before any field is assigned, so
				// every later change happens with both in place; they are released in reverse
				// order at the end.
				_objTrasferimentiEventHandler.ColorId.AddEventHandler(dr040);
				_objTrasferimentiEventHandler.ColorId.CreateShadow();

				//Campi principali di quadro 040
				dr040.TipoIns = 2;

				// Fields assigned between SuspendHandler true and false are set with the handler
				// suspended; the fields after that block are assigned with it active again.
				_objTrasferimentiEventHandler.ColorId.SuspendHandler = true;
				// Each source value is turned into text and converted back by ValLong before it is
				// stored.
				dr040.VarAumIASIFRSc1 = dr804.X804_VarAumIASIFRSc1.ToString().ValLong();
				dr040.VarAumIASIFRS = dr804.X804_VarAumIASIFRS.ToString().ValLong();
				dr040.InteressiPassInd = dr804.X804_InteressiPassInd.ToString().ValLong();
				dr040.Ded99AumDiv = dr804.X804_Ded99AumDiv.ToString().ValLong();
				dr040.Imp6AltVarAum = dr804.X804_Imp6AltVarAum.ToString().ValLong();
				dr040.Imp11AltVarAum = dr804.X804_Imp11AltVarAum.ToString().ValLong();
				dr040.UtilFndRiscOnDed = dr804.X804_UtilFndRiscOnDed.ToString().ValLong();
				dr040.AmmMarchiAvv = dr804.X804_AmmMarchiAvv.ToString().ValLong();
				dr040.VarDimIASIFRSc1 = dr804.X804_VarDimIASIFRSc1.ToString().ValLong();
				dr040.Imp2AltVarDim = dr804.X804_Imp2AltVarDim.ToString().ValLong();
				dr040.Imp4AltVarDim = dr804.X804_Imp4AltVarDim.ToString().ValLong();
				dr040.Imp6AltVarDim = dr804.X804_Imp6AltVarDim.ToString().ValLong();
				dr040.Imp7AltVarDim = dr804.X804_Imp7AltVarDim.ToString().ValLong();
				dr040.Imp8AltVarDim = dr804.X804_Imp8AltVarDim.ToString().ValLong();
				dr040.Imp9AltVarDim = dr804.X804_Imp9AltVarDim.ToString().ValLong();
				dr040.Imp10AltVarDim = dr804.X804_Imp10AltVarDim.ToString().ValLong();
				dr040.Imp11AltVarDim = dr804.X804_Imp11AltVarDim.ToString().ValLong();
				dr040.DedCoopSociali = dr804.X804_DedCoopSociali.ToString().ValLong();
				dr040.IS17DaContab = dr804.X804_IS17DaContab.ToString().ValLong();
				dr040.IS18DaContab = dr804.X804_IS18DaContab.ToString().ValLong();
				dr040.IS11c1 = dr804.X804_IS11c1.ToString().ValLong();
				// IS11c2 is overwritten only for a new row or when RipIS11c2 is false; an existing
				// row with RipIS11c2 true keeps its stored value.
				if (dr040.RowState == DataRowState.Detached || !dr804.X804_RipIS11c2)
					dr040.IS11c2 = dr804.X804_IS11c2.ToString().ValLong();
				dr040.ValProdEsclPat = dr804.X804_ValProdEsclPat.ToString().ValLong();
				dr040.PlusvEsclPat = dr804.X804_PlusvEsclPat.ToString().ValLong();
				dr040.PatentAgevPrec = dr804.X804_PatentAgevPrec.ToString().ValLong();
				_objTrasferimentiEventHandler.ColorId.SuspendHandler = false;

				dr040.Costiart11c1lB = dr804.X804_Costiart11c1lB.ToString().ValLong();
				dr040.QuotaIntLeas = dr804.X804_QuotaIntLeas.ToString().ValLong();
				dr040.SvalPerdCrediti = dr804.X804_SvalPerdCrediti.ToString().ValLong();
				dr040.ICI = dr804.X804_ICI.ToString().ValLong();
				dr040.AmmIndMarAvv = dr804.X804_AmmIndMarAvv.ToString().ValLong();

				dr040.SpeTrasCorrVarAum1 = dr804.X804_SpeTrasCorrVarAum1.ToString().ValLong();
				dr040.SpeTrasCorrVarAum2 = dr804.X804_SpeTrasCorrVarAum2.ToString().ValLong();
				dr040.SpeTrasCorrVarAum3 = dr804.X804_SpeTrasCorrVarAum3.ToString().ValLong();
				dr040.Imp1AltVarAum = dr804.X804_Imp1AltVarAum.ToString().ValLong();
				dr040.AltVarAumAdStudi = dr804.X804_AltVarAumAdStudi.ToString().ValLong();
				dr040.Imp4AltVarAum = dr804.X804_Imp4AltVarAum.ToString().ValLong();
				dr040.Imp5AltVarAum = dr804.X804_Imp5AltVarAum.ToString().ValLong();
				dr040.Imp12AltVarAum = dr804.X804_Imp12AltVarAum.ToString().ValLong();
				dr040.Imp13AltVarAum = dr804.X804_Imp13AltVarAum.ToString().ValLong();
				dr040.Imp14AltVarAum = dr804.X804_Imp14AltVarAum.ToString().ValLong();
				dr040.SpeTrasCorrVarDim1 = dr804.X804_SpeTrasCorrVarDim1.ToString().ValLong();
				dr040.SpeTrasCorrVarDim2 = dr804.X804_SpeTrasCorrVarDim2.ToString().ValLong();
				dr040.SpeTrasCorrVarDim3 = dr804.X804_SpeTrasCorrVarDim3.ToString().ValLong();
				dr040.Imp3AltVarDim = dr804.X804_Imp3AltVarDim.ToString().ValLong();
				dr040.Imp14AltVarDim = dr804.X804_Imp14AltVarDim.ToString().ValLong();
				dr040.Imp15AltVarDim = dr804.X804_Imp15AltVarDim.ToString().ValLong();
				dr040.Imp16AltVarDim = dr804.X804_Imp16AltVarDim.ToString().ValLong();
				dr040.Imp17AltVarDim = dr804.X804_Imp17AltVarDim.ToString().ValLong();
				dr040.Imp19AltVarDim = dr804.X804_Imp19AltVarDim.ToString().ValLong();
				dr040.VarDivSucc = dr804.X804_VarDivSucc.ToString().ValLong();
				dr040.ReddimpDetforf = dr804.X804_ReddimpDetforf.ToString().ValLong();
				dr040.RetCompAltSomme = dr804.X804_RetCompAltSomme.ToString().ValLong();
				dr040.IntPassivi = dr804.X804_IntPassivi.ToString().ValLong();
				dr040.RetredAltriComp = dr804.X804_RetredAltriComp.ToString().ValLong();
				dr040.ValProdEsclDoc = dr804.X804_ValProdEsclDoc.ToString().ValLong();
				dr040.PlusvEsclDoc = dr804.X804_PlusvEsclDoc.ToString().ValLong();
				// The nested ifs have no braces, so the whole IS1c2 block is skipped when
				// ChkLst_PagheYes is "X". A nonzero source copies the value and sets RipContrAssi
				// to 2. A zero source clears IS1c2 only on a row already marked 2: with source 0
				// and RipContrAssi 2, IS1c2 becomes 0.
				if (_drQuadriCompilati760.ChkLst_PagheYes != "X")
					if (dr804.X804_IS1c2 != 0)
					{
						dr040.IS1c2 = dr804.X804_IS1c2.ToString().ValLong();
						dr040.RipContrAssi = 2;
					}
					else if (dr040.RipContrAssi == 2)
						dr040.IS1c2 = dr804.X804_IS1c2.ToString().ValLong();
				dr040.OneriFinPrec = dr804.X804_OneriFinPrec.ToString().ValLong();
				dr040.CostiLavAssPrec = dr804.X804_CostiLavAssPrec.ToString().ValLong();
				// CostiPrecBis needs a new row or RipAnnoPrec1, and in addition either no
				// conversion or a conversion from the telematic file.
				if (dr040.RowState == DataRowState.Detached || dr804.X804_RipAnnoPrec1)
					if (!_bolFlagConversione || _bolFlagConvDaFileTelem)
						dr040.CostiPrecBis = dr804.X804_CostiPrecBis.ToString().ValLong();
				if (dr040.RowState == DataRowState.Detached || dr804.X804_RipAnnoPrec2)
					if (!_bolFlagConversione || _bolFlagConvDaFileTelem)
						dr040.OneriFinPrecBis = dr804.X804_OneriFinPrecBis.ToString().ValLong();
				// CodSog starts at 1 above; 2 is set here and 9 then overrides it. Example:
				// RetredAltriComp 5 and IntPassivi 3 give 9; RetredAltriComp 5 alone gives 2.
				if (dr804.X804_RetredAltriComp != 0) dr040.CodSog = 2;
				if (dr804.X804_ReddimpDetforf != 0 || dr804.X804_RetCompAltSomme != 0 || dr804.X804_IntPassivi != 0)
					dr040.CodSog = 9;
				//Opzioni standard per il dataset
				if (dr040.AreaUpd && _bolWriteQuaIrap)
				{
					// A detached row is added to the table only here, so with writing off a new
					// row never enters the dataset.
					if (dr040.RowState == DataRowState.Detached) ds040._760_040.Add_760_040Row(dr040);
					_objTrasferimentiEventHandler.ColorId.ControllaForzaturaQuadro(dr040.ForzaQuadro, ds040);
					_drQuadriCompilati760.S_RichIC = "X";
					_drQuadriCompilati760.Ricalcola760 = "X";
					_shrmTipoDich_Irap = _shrTipoDichiarazione;
					_WriteChkListContab();
				}

				// This call runs whether or not the row was written.
				_WriteDataChkListContab();
				// With writing disabled, an existing row is rolled back to bridator loaded values so
				// nothing from this transfer persists.
				if (!_bolWriteQuaIrap && dr040.RowState == DataRowState.Modified) dr040.RejectChanges();
				// RestoreShadow runs only when writing is disabled, after RejectChanges and before
				// CloseShadow.
				if (!_bolWriteQuaIrap)
					_objTrasferimentiEventHandler.ColorId.RestoreShadow();
				_objTrasferimentiEventHandler.ColorId.CloseShadow();
				// Detaching comes last so that every change above, including any rollback, happens
				// while the handler is still attached.
				_objTrasferimentiEventHandler.ColorId.RemoveEventHandler(dr040);
			}
		}
		/// <summary>
		/// Builds a detached 040 row keyed to the current _drAnagragrafica760 entry. KeyDic must be
		/// integer text, since int.Parse throws FormatException otherwise.
		/// </summary>
		ds760_040._760_040Row _RetNewRigoIrap(ds760_040 ds040)
		{
			ds760_040._760_040Row dr040 = ds040._760_040.New_760_040Row();
			dr040.ChiavePadre = _drAnagragrafica760.KeyDic;
			dr040.ChiaveCustom = "040";
			dr040.Sys_NumArc = _drAnagragrafica760.Sys_NumArc;
			dr040.Sys_NumDic = int.Parse(dr040.ChiavePadre);

			// False keeps the new row out of the table unless AreaUpd is set true before the write
			// check in _QuaIC2.
			dr040.AreaUpd = false;

			return dr040;
		}
	}
}

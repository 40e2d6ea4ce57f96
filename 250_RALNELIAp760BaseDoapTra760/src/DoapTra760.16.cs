/*
 * Copies transferred source rows (X833, X831, X802, X836) into the 760 tables 128, 326, 327 and
 * 470, which hang under the section rows 072 and/or 039 of the current declaration. Each method
 * loads the parent section rows through _objDsContanier, building a detached row from
 * _drAnagragrafica760 when none is found. If the checked section has QuadroChiuso "X", the method
 * only sets _intFlagQuadroChiuso and returns. Otherwise it fills a child row, and only when that
 * row's AreaUpd reads true does it attach the child and any still-detached parents, flag
 * _drQuadriCompilati760 and write the check list. Methods that touch 072 attach the ColorId
 * handler to that row before filling the child and remove it after _WriteDataChkListContab.
 */
using System.Data;
using RALNELIA.Framework.CS.Base.Serv_Utility;
using RALNELIA.p760.Base.Serv_PerSysTracont;
using Bridator.Framework.Base.Serv_DefBase;
using Bridator.p760.Base.Serv_Persistenza;

namespace RALNELIA.p760.Base.Doap_Tra760
{
  public partial class DoapTra760
  {

    #region RF Erogazioni
    /// <summary>
    /// Writes the codice fiscale and Erogazioni of an X833 row into a new 128 row under section
    /// 039, after checking that section 072 is open.
    /// </summary>
    private void _QuaRFErog(DataRow dr)
    {
      Conditions objConds;
      string strFilter;
      // dr must be an X833ErogSocRow, or the cast throws InvalidCastException.
      dsTmpTraSC.X833ErogSocRow drX833 = (dsTmpTraSC.X833ErogSocRow)dr;
      dsTmpTraSC.X833ErogSocDataTable dtX833 = _dsTmpTraSC.X833ErogSoc;

      ds760_072 ds072 = new ds760_072();
      ds760_072._760_072Row dr072;
      ds760_072._760_072DataTable dt072 = ds072._760_072;
      _PrepareCondition(ds072._760_072.TableName, out objConds, out strFilter);

      // Only the first matching 072 row is used; the condition and filter come from
      // _PrepareCondition for that table.
      ds072 = (ds760_072)_objDsContanier.Load(ds072, ds072._760_072.TableName, objConds, strFilter, out DataRow[] drFound072, true);
      if (drFound072 == null || drFound072.Length == 0)
      {
        // With no stored 072 row, one is built but left detached, so it is stored only if a child
        // row is written below.
        dr072                = ds072._760_072.New_760_072Row();
        dr072.ChiavePadre    = _drAnagragrafica760.KeyDic;
        dr072.ChiaveCustom   = "072";
        dr072.Sys_NumArc     = _drAnagragrafica760.Sys_NumArc;
        // Sys_NumDic is the numeric form of KeyDic, e.g. KeyDic "1234" gives 1234; a non-numeric
        // KeyDic makes int.Parse throw FormatException.
        dr072.Sys_NumDic     = int.Parse(dr072.ChiavePadre);
        dr072.AreaUpd        = false;
      }
      else
      {
        dr072 = (ds760_072._760_072Row)drFound072[0];
      }

      // A closed 072 section stops the transfer: nothing else is loaded or written, and code 17 is
      // left in _intFlagQuadroChiuso.
      if (dr072.QuadroChiuso == "X")
      {
        _intFlagQuadroChiuso = 17;
      }
      else
      {    
        // Paired with RemoveEventHandler at the end of this branch; every step in between runs
        // with the handler attached to dr072.
        _objTrasferimentiEventHandler.ColorId.AddEventHandler(dr072);

        ds760_039 ds039 = new ds760_039();
        ds760_039._760_039Row dr039;
        ds760_039._760_039DataTable dt039 = ds039._760_039;
        _PrepareCondition(ds039._760_039.TableName, out objConds, out strFilter);
        ds039 = (ds760_039)_objDsContanier.Load(ds039, ds039._760_039.TableName, objConds, strFilter, out DataRow[] drFound39, true);
        if (drFound39 == null || drFound39.Length == 0)
        {
          // Same pattern as 072: a missing 039 row stays detached until a child row is actually
          // written.
          dr039                = ds039._760_039.New_760_039Row();
          dr039.ChiavePadre    = _drAnagragrafica760.KeyDic;
          dr039.ChiaveCustom   = "039";
          dr039.Sys_NumArc     = _drAnagragrafica760.Sys_NumArc;
          dr039.Sys_NumDic     = int.Parse(dr039.ChiavePadre);
          dr039.AreaUpd        = false;
        }
        else
        {
          dr039 = (ds760_039._760_039Row)drFound39[0];
        }

        // Preparo i dati
        ds760_128 ds128 = new ds760_128();
        ds760_128._760_128Row dr128;
        ds760_128._760_128DataTable dt128 = ds128._760_128;
        _PrepareConditionSon(ds128._760_128.TableName, out objConds, out strFilter);
        // The search result is not used: a fresh 128 row is always built, so a write adds a row
        // rather than updating a stored one.
        ds128 = (ds760_128)_objDsContanier.Load(ds128, ds128._760_128.TableName, objConds, strFilter, out DataRow[] drFound128, false);

        dr128                    = ds128._760_128.New_760_128Row();
        // ChiavePadreDic links the child to the declaration and ChiavePadreCustom "039" to its
        // parent section.
        dr128.ChiavePadreDic     = _drAnagragrafica760.KeyDic;
        dr128.ChiavePadreCustom  = "039";
        dr128.ChiaveCustom       = "128";
        dr128.Sys_NumArc         = _drAnagragrafica760.Sys_NumArc;
        dr128.Sys_NumDic         = int.Parse(dr128.ChiavePadreDic);
        dr128.AreaUpd            = false;
        dr128.CodFis             = drX833.X833_CodFiscale;
        // AreaUpd was set false above; the block below runs only if it reads true after these
        // fields are set, otherwise only _WriteDataChkListContab runs.
        dr128.Erogazioni         = Calcoli.ValLong(drX833.X833_Erogazioni.ToString());

        // Controllo di aver trovato dati da scrivere
        if (dr128.AreaUpd)
        {
          // Assegno dati aggiuntivi
          dr128.Provenienza    = 1;

          // Aggiungo righe alle tabelle
          if (dr128.RowState == DataRowState.Detached) ds128._760_128.Add_760_128Row(dr128);
          // Parents built above are attached only here, so a call that writes nothing leaves no
          // new 072 or 039 row behind.
          if (dr072.RowState == DataRowState.Detached)
          {
            dr072.AreaUpd    = true;
            dr072.Provenienza = 2; // imp per list check
            ds072._760_072.Add_760_072Row(dr072);
          }
          if (dr039.RowState == DataRowState.Detached)
          {
            dr039.AreaUpd = true;
            ds039._760_039.Add_760_039Row(dr039);
          }

          // SocEnte 0 flags S_RichF, any other value flags E_RichF; e.g. SocEnte 1 sets E_RichF.
          if (_drAnagragrafica760.SocEnte == 0)
            _drQuadriCompilati760.S_RichF = "X";
          else
            _drQuadriCompilati760.E_RichF = "X";

          _drQuadriCompilati760.CompRedditi = "X"; 
          _drQuadriCompilati760.Ricalcola760 = "X"; 
          // _shrmTipoDich is set from _shrTipoDichiarazione right before _WriteChkListContab,
          // after the section flags are in place.
          _shrmTipoDich = _shrTipoDichiarazione;
          _WriteChkListContab();

          _AggDatiUltVarQuaRERFRG();
        }

        // Runs whether or not a row was written, but only while the section is open.
        _WriteDataChkListContab();
        // Detaches the handler added at the start of this branch.
        _objTrasferimentiEventHandler.ColorId.RemoveEventHandler(dr072);
      }
    }
    #endregion

    #region RF Altre erogazioni
    /// <summary>
    /// Same flow as _QuaRFErog for an X831RFAltARow, filling a new 326 row with the two dates and
    /// amounts; this path writes Provenienza 2 on the child instead of 1.
    /// </summary>
    private void _QuaRFAltA(DataRow dr)
    {
      Conditions objConds;
      string strFilter;
      // dr must be an X831RFAltARow, or the cast throws InvalidCastException.
      dsTmpTraSC.X831RFAltARow drX831 = (dsTmpTraSC.X831RFAltARow)dr;
      dsTmpTraSC.X831RFAltADataTable dtX831 = _dsTmpTraSC.X831RFAltA;

      ds760_072 ds072 = new ds760_072();
      ds760_072._760_072Row dr072;
      ds760_072._760_072DataTable dt072 = ds072._760_072;
      _PrepareCondition(ds072._760_072.TableName, out objConds, out strFilter);

      ds072 = (ds760_072)_objDsContanier.Load(ds072, ds072._760_072.TableName, objConds, strFilter, out DataRow[] drFound072, true);
      if (drFound072 == null || drFound072.Length == 0)
      {
        dr072                = ds072._760_072.New_760_072Row();
        dr072.ChiavePadre    = _drAnagragrafica760.KeyDic;
        dr072.ChiaveCustom   = "072";
        dr072.Sys_NumArc     = _drAnagragrafica760.Sys_NumArc;
        dr072.Sys_NumDic     = int.Parse(dr072.ChiavePadre);
        dr072.AreaUpd        = false;
      }
      else
      {
        dr072 = (ds760_072._760_072Row)drFound072[0];
      }

      // Closed 072 section: code 17, and nothing is written.
      if (dr072.QuadroChiuso == "X")
      {
        _intFlagQuadroChiuso = 17;
      }
      else
      {
        _objTrasferimentiEventHandler.ColorId.AddEventHandler(dr072);

        ds760_039 ds039 = new ds760_039();
        ds760_039._760_039Row dr039;
        ds760_039._760_039DataTable dt039 = ds039._760_039;
        _PrepareCondition(ds039._760_039.TableName, out objConds, out strFilter);
        ds039 = (ds760_039)_objDsContanier.Load(ds039, ds039._760_039.TableName, objConds, strFilter, out DataRow[] drFound39, true);
        if (drFound39 == null || drFound39.Length == 0)
        {
          dr039                = ds039._760_039.New_760_039Row();
          dr039.ChiavePadre    = _drAnagragrafica760.KeyDic;
          dr039.ChiaveCustom   = "039";
          dr039.Sys_NumArc     = _drAnagragrafica760.Sys_NumArc;
          dr039.Sys_NumDic     = int.Parse(dr039.ChiavePadre);
          dr039.AreaUpd        = false;
        }
        else
        {
          dr039 = (ds760_039._760_039Row)drFound39[0];
        }

        // Preparo i dati
        ds760_326 ds326 = new ds760_326();
        ds760_326._760_326Row dr326;
        ds760_326._760_326DataTable dt326 = ds326._760_326;
        _PrepareConditionSon(ds326._760_326.TableName, out objConds, out strFilter);
        // As for 128, the found rows are ignored and a new 326 row is always built.
        ds326 = (ds760_326)_objDsContanier.Load(ds326, ds326._760_326.TableName, objConds, strFilter, out DataRow[] drFound326, false);

        dr326                    = ds326._760_326.New_760_326Row();
        dr326.ChiavePadreDic     = _drAnagragrafica760.KeyDic;
        dr326.ChiavePadreCustom  = "039";
        dr326.ChiaveCustom       = "326";
        dr326.Sys_NumArc         = _drAnagragrafica760.Sys_NumArc;
        dr326.Sys_NumDic         = int.Parse(dr326.ChiavePadreDic);
        dr326.AreaUpd            = false;
        // Dates are stored as strings through Tracont.DateTimeToString; amounts go through
        // Calcoli.ValLong on their string form.
        dr326.ConDatVer          = Tracont.DateTimeToString(drX831.X831_ConDatVer);
        dr326.ConMan             = Calcoli.ValLong(drX831.X831_ConMan.ToString());
        dr326.IncDatVer          = Tracont.DateTimeToString(drX831.X831_IncDatVer);
        dr326.IncMan             = Calcoli.ValLong(drX831.X831_IncMan.ToString());

        // Controllo di aver trovato dati da scrivere
        if (dr326.AreaUpd)
        {
          // Assegno dati aggiuntivi
          dr326.Provenienza    = 2;

          // Aggiungo righe alle tabelle
          if (dr326.RowState == DataRowState.Detached) ds326._760_326.Add_760_326Row(dr326);
          // A new 072 is attached with AreaUpd true only when a 326 row is written.
          if (dr072.RowState == DataRowState.Detached)
          {
            dr072.AreaUpd    = true;
            dr072.Provenienza = 2; // imp per list check
            ds072._760_072.Add_760_072Row(dr072);
          }
          if (dr039.RowState == DataRowState.Detached)
          {
            dr039.AreaUpd = true;
            ds039._760_039.Add_760_039Row(dr039);
          }

          // SocEnte 0 flags S_RichF, any other value E_RichF.
          if (_drAnagragrafica760.SocEnte == 0)
            _drQuadriCompilati760.S_RichF = "X";
          else
            _drQuadriCompilati760.E_RichF = "X";
          
          _drQuadriCompilati760.CompRedditi = "X"; 
          _drQuadriCompilati760.Ricalcola760 = "X"; 
          _shrmTipoDich = _shrTipoDichiarazione;
          _WriteChkListContab();

          _AggDatiUltVarQuaRERFRG();
        }
        // Runs even when nothing was written, as long as 072 is open.
        _WriteDataChkListContab();
        _objTrasferimentiEventHandler.ColorId.RemoveEventHandler(dr072);
      }
    }
    #endregion
    
    #region RF soci: transazioni su tabelle già esistenti
    /// <summary>
    /// Unlike the other methods, the caller passes in the 072 and 039 datasets and rows, stored or
    /// newly built, with the X802 row; only 327 is loaded here, and the caller decides whether the
    /// parents are new.
    /// </summary>
    private void _QuaRFAltS(ds760_072 ds072, 
                            ds760_072._760_072Row dr072, 
                            ds760_039 ds039, 
                            ds760_039._760_039Row dr039, 
                            dsTmpTraSC.X802RFSocRow drX802, 
                            dsTmpTraSC.X802RFSocDataTable dtX802)
    {
      Conditions objConds = new Conditions();

      // Closed 072 section: code 17, and no 327 row is loaded.
      if (dr072.QuadroChiuso == "X")
      {
        _intFlagQuadroChiuso = 17;
      }
      else
      {
        _objTrasferimentiEventHandler.ColorId.AddEventHandler(dr072);

        ds760_327 ds327 = new ds760_327();
        ds760_327._760_327Row dr327;
        ds760_327._760_327DataTable dt327 = ds327._760_327;
        _PrepareConditionSon(ds327._760_327.TableName, out objConds, out string strFilter);
        ds327 = (ds760_327)_objDsContanier.Load(ds327, ds327._760_327.TableName, objConds, strFilter, out DataRow[] drFound327, false);
        // A stored 327 row is reused and only UtiliCorr is overwritten; a new row is built only
        // when none is found.
        if (drFound327 == null || drFound327.Length == 0)
        {
          dr327                = ds327._760_327.New_760_327Row();
          dr327.ChiavePadreDic     = _drAnagragrafica760.KeyDic;
          dr327.ChiavePadreCustom  = "039";
          dr327.ChiaveCustom       = "327";
          dr327.Sys_NumArc         = _drAnagragrafica760.Sys_NumArc;
          dr327.Sys_NumDic         = int.Parse(dr327.ChiavePadreDic);
          dr327.AreaUpd            = false;
        }
        else
        {
          dr327 = (ds760_327._760_327Row)drFound327[0];
        }

        // Only UtiliCorr is copied; other fields of a reused row keep their stored values.
        dr327.UtiliCorr          = Calcoli.ValLong(drX802.X802_UtiliCorr.ToString());

        // Controllo se ho trovato dati
        if (dr327.AreaUpd)
        {
          // Aggiungo righe alle tabelle
          if (dr327.RowState == DataRowState.Detached) ds327._760_327.Add_760_327Row(dr327);
          // Parents that the caller built and left detached are attached here, with AreaUpd true.
          if (dr072.RowState == DataRowState.Detached)
          {
            dr072.AreaUpd = true;
            dr072.Provenienza = 2; // imp per list check
            ds072._760_072.Add_760_072Row(dr072);
          }

          if (dr039.RowState == DataRowState.Detached)
          {
            dr039.AreaUpd = true;
            ds039._760_039.Add_760_039Row(dr039);
          }
          
          // No SocEnte check in this path: S_RichF is always flagged.
          _drQuadriCompilati760.S_RichF = "X";
          _drQuadriCompilati760.CompRedditi = "X";
          _drQuadriCompilati760.Ricalcola760 = "X";
          _shrmTipoDich = _shrTipoDichiarazione;
          _WriteChkListContab();

          _AggDatiUltVarQuaRERFRG();
        }

        // Runs whether or not 327 was written, while 072 is open.
        _WriteDataChkListContab();
        _objTrasferimentiEventHandler.ColorId.RemoveEventHandler(dr072);
      }
    }
    #endregion
    
    #region RF per le garanzie rilasciate dagli aggregati consortili
    /// <summary>
    /// Writes the three S74CodEst codes of an X836RSAggRow into a new 470 row under section 039;
    /// 072 is not involved, so no ColorId handler is added and the closed check is on 039.
    /// </summary>
    private void _QuaRS_Garanzie(DataRow dr)
    {

      Conditions objConds;
      string strFilter;
      // dr must be an X836RSAggRow, or the cast throws InvalidCastException.
      dsTmpTraSC.X836RSAggRow drX836 = (dsTmpTraSC.X836RSAggRow)dr;
      dsTmpTraSC.X836RSAggDataTable dtX836 = _dsTmpTraSC.X836RSAgg;
      
      ds760_039 ds039 = new ds760_039();
      ds760_039._760_039Row dr039;
      ds760_039._760_039DataTable dt039 = ds039._760_039;
      _PrepareCondition(ds039._760_039.TableName, out objConds, out strFilter);
      ds039 = (ds760_039)_objDsContanier.Load(ds039, ds039._760_039.TableName, objConds, strFilter, out DataRow[] drFound39, true);
      // A missing 039 row is built detached and attached only if a 470 row is written.
      if (drFound39 == null || drFound39.Length == 0)
      {
        dr039                = ds039._760_039.New_760_039Row();
        dr039.ChiavePadre    = _drAnagragrafica760.KeyDic;
        dr039.ChiaveCustom   = "039";
        dr039.Sys_NumArc     = _drAnagragrafica760.Sys_NumArc;
        dr039.Sys_NumDic     = int.Parse(dr039.ChiavePadre);
        dr039.AreaUpd        = false;
      }
      else
      {
        dr039 = (ds760_039._760_039Row)drFound39[0];
      }

      // Closed 039 section: code 21 instead of the 17 used for 072, and nothing is written.
      if (dr039.QuadroChiuso == "X")
      {
        _intFlagQuadroChiuso = 21;
      }
      else
      {
        ds760_470 ds470 = new ds760_470();
        ds760_470._760_470Row dr470;
        ds760_470._760_470DataTable dt470 = ds470._760_470;
        _PrepareConditionSon(ds470._760_470.TableName, out objConds, out strFilter);
        // The found rows are ignored; a fresh 470 row is always built.
        ds470 = (ds760_470)_objDsContanier.Load(ds470, ds470._760_470.TableName, objConds, strFilter, out DataRow[] drFound470, false);

        dr470                    = ds470._760_470.New_760_470Row();
        dr470.ChiavePadreDic     = _drAnagragrafica760.KeyDic;
        dr470.ChiavePadreCustom  = "039";
        dr470.ChiaveCustom       = "470";
        dr470.Sys_NumArc         = _drAnagragrafica760.Sys_NumArc;
        dr470.Sys_NumDic         = int.Parse(dr470.ChiavePadreDic);
        dr470.AreaUpd            = false;
        dr470.S74CodEst1         = drX836.X836_S74CodEst1;
        dr470.S74CodEst2         = drX836.X836_S74CodEst2;
        dr470.S74CodEst3         = drX836.X836_S74CodEst3;

        // The block runs only if AreaUpd reads true after the three codes are set.
        if (dr470.AreaUpd)
        {
          dr470.Provenienza    = 1;

          if (dr470.RowState == DataRowState.Detached) ds470._760_470.Add_760_470Row(dr470);
          if (dr039.RowState == DataRowState.Detached)
          {
            dr039.AreaUpd = true;
            ds039._760_039.Add_760_039Row(dr039);
          }
          
          // This path flags S_RichS with no SocEnte check and does not call
          // _AggDatiUltVarQuaRERFRG.
          _drQuadriCompilati760.S_RichS          = "X";
          _drQuadriCompilati760.CompRedditi      = "X";
          _drQuadriCompilati760.Ricalcola760     = "X";
          _shrmTipoDich          = _shrTipoDichiarazione;
          _WriteChkListContab();
        }
        
        // Runs whether or not a 470 row was written, while 039 is open.
        _WriteDataChkListContab();
      }
    }
    #endregion
  }
}

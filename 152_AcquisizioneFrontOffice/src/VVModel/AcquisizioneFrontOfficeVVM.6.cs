/*
 * Builds the export record for the current cash document and posts its collections as accounting
 * rows. TestataEsporta copies header data from CassaCorrente and the link settings in
 * RaccordoCorrente into a new EsportaCorrente. It then resolves the registry and customer/supplier
 * records and decides whether the document is excluded, dropped or kept. It adds the result to
 * ListaCassaEsporta and saves the cash document with the acquisition date. EsportaIncassi posts
 * each mapped collection, plus any summed advances, through AggiornoConto, and each of those calls
 * is preceded by a clcCentroCosto call with the link's cost-centre data.
 */
using AcquisizioneFrontOffice.DataAccess;
using AcquisizioneFrontOffice.Model;
using System.Collections.ObjectModel;
using LibreriaContabilita.Model;
using Libreria.PartiteAperte;
using LibreriaHotel;
using Libreria;
using System;
using System.ComponentModel;
using LibreriaContabilita.DataAccess;
using System.Linq;
using ControlliSelezione;

namespace AcquisizioneFrontOffice.VVModel
{
    public partial class AcquisizioneFrontOfficeVVM : INotifyPropertyChanged
    {

        #region Porzioni Comuni

        /// <summary>
        /// CassaCorrente, RaccordoCorrente and DocumentoCorrente must already be set. On the
        /// exclusion path nothing is added to ListaCassaEsporta and the cash document is not
        /// updated.
        /// </summary>
        private void TestataEsporta()
        {
            EsportaCorrente = new CassaEsporta();
            EsportaCorrente.swStessoDB = RaccordoCorrente.swStessoDB;
            EsportaCorrente.IdCassa = CassaCorrente.Id;

            EsportaCorrente.Sezionale = RaccordoCorrente.SezionaleCorrispettivi.Value;
            EsportaCorrente.CodiceAttivita = RaccordoCorrente.CodiceAttivitaContabilizzazione.Value;

            EsportaCorrente.TipoDocumento = CassaCorrente.TipoDocumento;

            EsportaCorrente.swRFSingole = RaccordoCorrente.swRFSingole;

            EsportaCorrente.DataDocumento = CassaCorrente.DataDocumento;

            EsportaCorrente.ImportoBonus = CassaCorrente.ImportoBonus;

            string errorDescription = string.Empty;
            // The export number comes from the structure, the document number and the sezionale,
            // not from CassaCorrente.NumeroDocumento alone.
            EsportaCorrente.NumeroDocumento =
                VarieHotel.FormaNumeroDocumentoFE(CassaCorrente.IdStrutturaRicettiva, CassaCorrente.NumeroDocumento, CassaCorrente.Sezionale, ref errorDescription);

            EsportaCorrente.NumeroFiscale = CassaCorrente.NumeroFiscale;
            // Empty records are set first, so the Id == 0 checks further down still work when the
            // document has neither a holder nor a customer.
            EsportaCorrente.Anagrafica = new Anagrafica();
            EsportaCorrente.Clifor = new Clifor();
            // The holder registry takes precedence over IdCliente. On the IdCliente path, the
            // registry is read through the loaded Clifor's IdAnagrafica.
            if (!CassaCorrente.IdAnagraficaIntestatario.IsNullOrZero())
            {
                EsportaCorrente.Anagrafica = provider.LeggiAnagrafica(CassaCorrente.IdAnagraficaIntestatario);
                EsportaCorrente.Clifor = provider.LeggiCliforAnagrafica(CassaCorrente.IdAnagraficaIntestatario);
            }
            else
            {
                if (!CassaCorrente.IdCliente.IsNullOrZero())
                {
                    EsportaCorrente.Clifor = provider.LeggiClifor(CassaCorrente.IdCliente);
                    EsportaCorrente.Anagrafica = provider.LeggiAnagrafica(EsportaCorrente.Clifor.IdAnagrafica);
                }
            }

            // With ?. and == true, a null Clifor counts as not excluded; only an FT or NC whose
            // customer has swEscludiFE set is skipped and flagged in swEsclusione.
            if ((EsportaCorrente.TipoDocumento == "FT" || EsportaCorrente.TipoDocumento == "NC") && EsportaCorrente.Clifor?.swEscludiFE == true)
            {
                EsportaCorrente = null;
                swEsclusione = true;
            }
            else
            {
                EsportaCorrente.CausaleContabile = DocumentoCorrente.Causale;
                EsportaCorrente.TotaleDocumento = CassaCorrente.TotaleDocumento;
                EsportaCorrente.ImportoSospeso = CassaCorrente.ImportoSospeso;

                EsportaCorrente.ListaConti = new ObservableCollection<CassaEsportaConti>();
                EsportaCorrente.ListaIva = new ObservableCollection<CassaEsportaIva>();

                // FT, ID and IC need no collection list. NC, CP and IS load the linked collection
                // records and convert each one into the export's own Partiteincassi type. Any
                // other type, RF included, leaves ListaIncassi as it is.
                switch (CassaCorrente.TipoDocumento)
                {
                    case "FT":
                    case "ID":
                    case "IC":
                        break;
                    case "NC":
                    case "CP":
                    case "IS":
                        ObservableCollection<Libreria.PartiteAperte.Partiteincassi> listaI = new ObservableCollection<Libreria.PartiteAperte.Partiteincassi>();
                        listaI = provider.LeggiPartiteIncassiMulti( CassaCorrente.ListaIncassi);
                         
                        EsportaCorrente.ListaIncassi = new ObservableCollection<Model.Partiteincassi>();
                        foreach (Libreria.PartiteAperte.Partiteincassi item in listaI)
                        {
                            Model.Partiteincassi incassiEsporta = new Model.Partiteincassi();
                            GestioneDB.CopiaProprieta(item, incassiEsporta);
                            EsportaCorrente.ListaIncassi.Add(incassiEsporta);
                        }
                        break;
                }

                // An RF posted in aggregate (swRFSingole false) with no suspended amount is
                // exported without a counterparty, so both records are reset to empty, whatever
                // was resolved above.
                if (CassaCorrente.TipoDocumento == "RF" && EsportaCorrente.swRFSingole == false &&
                    CassaCorrente.ImportoSospeso.IsNullOrZero())
                {
                    EsportaCorrente.Anagrafica = new Anagrafica();
                    EsportaCorrente.Clifor = new Clifor();
                }
                else
                {
                    // Under the ZENRELOR layout, an FT or NC with neither a registry nor a
                    // customer/supplier record is dropped here, before the RF fallback below can
                    // run.
                    if ((EsportaCorrente.TipoDocumento == "FT" || EsportaCorrente.TipoDocumento == "NC")
                                   && RaccordoCorrente.Tracciato == "ZENRELOR")
                                if (EsportaCorrente.Anagrafica.Id == 0 && EsportaCorrente.Clifor.Id == 0)
                                    EsportaCorrente = null;

                    // Fallback for an RF in the same database that has no counterparty. The
                    // causale of DocumentoCorrente selects a model, and that model's "PA" row
                    // supplies the customer when its account type is "C" and it has an IdScheda.
                    if (EsportaCorrente != null)
                        if (EsportaCorrente.TipoDocumento == "RF")
                            if (RaccordoCorrente.swStessoDB == true && EsportaCorrente.Anagrafica.Id == 0 && EsportaCorrente.Clifor.Id == 0)
                            {
                                CausaleCorrente = 
                                ListaCausaliContabili.FirstOrDefault(x => x.Codice == EsportaCorrente.CausaleContabile);
                                ModelloCorrente =
                                    ArchiviProvider.LeggiModelloCausale(CausaleCorrente.IdModellicontabili,
                                                                        AziendaCorrente.StrutturaBilancio);
                                ModelloPA = ModelloCorrente.ListaConti.FirstOrDefault(x => x.TipoRigo == "PA");
                                if (ModelloPA.TipoConto == "C" && !ModelloPA.IdScheda.IsNullOrZero())
                                {
                                    EsportaCorrente.Clifor = provider.LeggiClifor(ModelloPA.IdScheda);
                                    EsportaCorrente.Anagrafica = provider.LeggiAnagrafica(EsportaCorrente.Clifor.IdAnagrafica);
                                }
                            }

                    // In this branch, any document still lacking both a registry and a
                    // customer/supplier id is dropped.
                    if (EsportaCorrente != null && EsportaCorrente.Anagrafica.Id == 0 && EsportaCorrente.Clifor.Id == 0)
                        EsportaCorrente = null;
                }
                ListaCassaEsporta.Add(EsportaCorrente);
                // The acquisition date is saved on the cash document, so each processed document
                // is stamped before the next one.
                CassaCorrente.DataAcquisizione = DataAcquisizione;
                provider.AggiornaCassa(CassaCorrente);
            }
        }

        /// <summary>
        /// Collection rows are posted on the counterpart side. Advances are posted as one total on
        /// the partita side. An error line is logged when the document has no collections at all.
        /// </summary>
        private void EsportaIncassi()
        {
            decimal acconti = 0;
            // Only detail rows of type "A" whose linked cash document is ID or CP count as
            // advances. For example, rows of 100 (linked to ID) and 50 (linked to FT) give acconti
            // = 100.
            foreach (Cassadettaglio item in CassaCorrente.ListaDettaglio)
            {
                if (item.Tipo == "A")
                {
                    CassaAcconto cassaAcconto = provider.LeggiCassaID(item.IdCassaAcconti);
                    if (cassaAcconto.TipoDocumento == "ID" ||
                        cassaAcconto.TipoDocumento == "CP")
                        acconti += item.Valore.ToDecimal();
                }
            }

            // For this licence value, advances are never posted.
            if (InfoGlobali.LicenzaUso == "665")
                acconti = 0;

            foreach (Cassaincassi itemi in CassaCorrente.ListaIncassi)
            {
                Tipiincassi tipoI = ListaTipiIncassi.FirstOrDefault(x => x.Id == itemi.IdTipoIncasso);
                // SPLIT PAYMENT collections are skipped. Other types are posted only when the link
                // has a movement of type "I" for that collection type; unmapped types are skipped
                // with no error.
                if (tipoI.Descrizione != "SPLIT PAYMENT")
                {
                    Raccordihotelmovimenti migr = RaccordoCorrente.ListaMovimenti.FirstOrDefault(
                        x => x.Tipo == "I" && x.IdTipoIncasso == itemi.IdTipoIncasso);
                    if (migr != null)
                    {
                        clcCentroCosto(RaccordoCorrente.swStessoDB, RaccordoCorrente.IdAppaltoCommessa, RaccordoCorrente.IdCantiere, RaccordoCorrente.IdCentroCosto,
                                       RaccordoCorrente.CodiceAppaltoCommessa, RaccordoCorrente.CodiceCantiere, RaccordoCorrente.CodiceCentroCosto);

                        // Each collection is posted to the sub-account mapped for bridator type, on the
                        // counterpart side, with the cost centre computed just above.
                        AggiornoConto("G", "", migr.Sottoconto, itemi.Valore,
                                     SegnoControPartita, CodiceAppalto, CodiceCantiere, CodiceCentroCosto,
                                     "I", false, "");
                    }
                }
            }
            if (acconti != 0)
            {
                clcCentroCosto(RaccordoCorrente.swStessoDB, RaccordoCorrente.IdAppaltoCommessa, RaccordoCorrente.IdCantiere, RaccordoCorrente.IdCentroCosto,
                RaccordoCorrente.CodiceAppaltoCommessa, RaccordoCorrente.CodiceCantiere, RaccordoCorrente.CodiceCentroCosto);

                // Advances go to sub-account 0 with SegnoPartita and code "CPU", unlike the
                // collections, which use the mapped sub-account and SegnoControPartita.
                AggiornoConto("G", "", 0L, acconti, SegnoPartita,
                             CodiceAppalto, CodiceCantiere, CodiceCentroCosto, "CPU", false, "");
            }

            // A document with a null or empty collection list and no suspended amount gets a
            // message that names its type, date and number. Messages are appended, so
            // ErroriEsporta builds up across documents.
            if ((CassaCorrente.ListaIncassi == null || CassaCorrente.ListaIncassi.Count() == 0) &&
                CassaCorrente.ImportoSospeso.IsNullOrZero())
                ErroriEsporta = ErroriEsporta + "Documento senza incassi " + CassaCorrente.TipoDocumento + CassaCorrente.DataDocumento.ToShortDateString() + " " + CassaCorrente.NumeroDocumento
                    + Environment.NewLine;
        }
        #endregion

    }
}

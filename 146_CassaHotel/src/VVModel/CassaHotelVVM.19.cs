/*
 * View-model logic for the hotel cash desk. It merges the selected deferred accounts into one new
 * receipt, links a guest to those accounts, and loads deposits for the current document type. It
 * also builds the two payment rows of an exchange, loads and settles open items, and applies
 * deposit usage through modal dialogs that can be cancelled. It prints lists of accounts as
 * reports. The methods share view-model state: CassaCorrente is the document being edited,
 * ContiDifferitiCorrente holds the candidate accounts with their Selezione flags, and
 * ListaResiduoAcconto and ListaScadenze are the working lists that the dialogs and the totals
 * read.
 */
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using CassaHotel.Model;
using CassaHotel.DataAccess;
using CassaHotel.Views;
using Libreria;
using Main;
using static Libreria.PartiteAperte;
namespace CassaHotel.VVModel
{

    public partial class CassaHotelVVM : System.ComponentModel.INotifyPropertyChanged
    {
        #region "FunzioneSelezionePeriodo"
        /// <summary>
        /// Needs at least one selected account, because the first one is read by index. Its header
        /// is cloned as the base of a new "RF" document. Identity, numbering and per-account
        /// amounts are then reset, and the loop below adds every selected account back into the new
        /// document, the first one included.
        /// </summary>
        internal void ConfermaSelezioneNP()
        {
            ObservableCollection<ContoDifferito> listaAccontiSelezionati = new ObservableCollection<ContoDifferito>(ContiDifferitiCorrente.ListaConti.Where(x => x.Selezione));
         
            //carico il primo intero documento come cassa corrente;
            CassaCorrente = listaAccontiSelezionati[0].Conto.Clone() as Model.Cassa;
            // Id 0 marks the document as unsaved, and CaricaCassaAcconti relies on that value.
            CassaCorrente.Id = 0;
            CassaCorrente.TipoDocumento = "RF";
            CassaCorrente.DataDocumento = DatiGeneraliHotel.DataLavoro;
            CassaCorrente.NumeroDocumento = 0;
            CassaCorrente.Sezionale = 1;
            CassaCorrente.NumeroFiscale = string.Empty;
            CassaCorrente.NumeroScontrino = null;
            CassaCorrente.TipoFatturazione = "D";
            CassaCorrente.TipoCalcolo = "D";
            CassaCorrente.IdStrutturaRicettiva = StrutturaFiltro.Id;
            
            // Cleared with the other per-account amounts so that the loop adds each account's
            // value exactly once; otherwise the first account would be counted twice.
            CassaCorrente.Acconto = null;
            
            CassaCorrente.NumeroOspiti = null;
            CassaCorrente.NumeroGratuita = null;
            CassaCorrente.TassaSoggiorno = null;

            // The cloned room is kept only when a single account is merged.
            if (listaAccontiSelezionati.Count() > 1)
                CassaCorrente.Camera = null;

            // The cloned lists are replaced with empty ones, because the first account's lines are
            // copied again inside the loop and would otherwise appear twice.
            CassaCorrente.ListaDettaglio = new ObservableCollection<Cassadettaglio>();
            CassaCorrente.ListaIncassi = new ObservableCollection<Cassaincassi>();
            CassaCorrente.ListaSospesi = new ObservableCollection<Partite>();
            CassaCorrente.ListaAcconti = new ObservableCollection<Cassaacconti>();
            CassaCorrente.ListaIva = new ObservableCollection<Cassaiva>();
            //metto nel documento la lista dei dettagli degli altri conti
            short? progressivo = 0;
            foreach (ContoDifferito cd in listaAccontiSelezionati)
             {
               
                // Acconto, TassaSoggiorno, guest count and free-guest count are summed across the
                // selected accounts; the casts narrow the sums back to the property types.
                CassaCorrente.Acconto = FunzioniNumeriche.AggiungiValore(CassaCorrente.Acconto, cd.Conto.Acconto);
                CassaCorrente.TassaSoggiorno = FunzioniNumeriche.AggiungiValore(CassaCorrente.TassaSoggiorno, cd.Conto.TassaSoggiorno);
                CassaCorrente.NumeroOspiti = (short?)FunzioniNumeriche.AggiungiValore( CassaCorrente.NumeroOspiti, cd.Conto.NumeroOspiti);

                CassaCorrente.NumeroGratuita = (byte?)FunzioniNumeriche.AggiungiValore(CassaCorrente.NumeroGratuita, cd.Conto.NumeroGratuita);

                // Arrival becomes the earliest non-empty date and departure the latest. For
                // example, accounts running 3–5 and 1–4 of a month give an arrival on the 1st and
                // a departure on the 5th.
                if (!cd.Conto.DataArrivo.IsNullOrZero() && cd.Conto.DataArrivo < CassaCorrente.DataArrivo)
                    CassaCorrente.DataArrivo = cd.Conto.DataArrivo;

                if (!cd.Conto.DataPartenza.IsNullOrZero() && cd.Conto.DataPartenza > CassaCorrente.DataPartenza)
                    CassaCorrente.DataPartenza = cd.Conto.DataPartenza;
                // metto la riga di riferimento al documento precedente

                Cassadettaglio riga = new Cassadettaglio();

                // Ordine is shared by reference rows and copied rows, so each conto gets a
                // reference row followed by bridator own lines in sequence, e.g. two conti with two
                // lines each give orders 1..3 and 4..6.
                progressivo++;

                riga.Ordine = progressivo;
                riga.Tipo = "R";
                // The fiscal number is used only under licence "121" with the fiscal-number switch
                // on and a non-empty number. Otherwise the reference is document number and
                // sezionale, e.g. "15/1".
                string rifNumero = cd.Conto.NumeroFiscale;

                if (InfoGlobali.LicenzaUso != "121" 
                    || string.IsNullOrEmpty(rifNumero) || DatiGeneraliHotel.swNumeroFiscale != true)
                    rifNumero = cd.Conto.NumeroDocumento.ToString() + "/" + cd.Conto.Sezionale.ToString("0");

                // Accounts without a receipt number are cited as "r.f."; those with one are cited
                // by fiscal number as a receipt.
                if (cd.Conto.NumeroScontrino.IsNullOrZero())
                    riga.Descrizione = "Rif. r.f. nr. " + rifNumero + " del " + cd.Conto.DataDocumento.ToShortDateString();
                else
                    riga.Descrizione = "Rif. scontrino " + cd.Conto.NumeroFiscale + " del " + cd.Conto.DataDocumento.ToShortDateString();
                if (!string.IsNullOrEmpty(cd.Conto.Intestazione))
                    riga.Descrizione = riga.Descrizione + " " + cd.Conto.Intestazione;
                // Links the reference row to the source account's Id.
                riga.IdCassaDifferita = cd.Conto.Id;
                CassaCorrente.ListaDettaglio.Add(riga);
                foreach (Cassadettaglio dett in cd.Conto.ListaDettaglio )
                {
                    // Lines of type "A" become deposit entries through a property copy instead of
                    // detail rows, so they take no order number.
                    if (dett.Tipo == "A")
                    {
                        Cassaacconti acconto = new Cassaacconti();
                        GestioneDB.CopiaProprieta(dett, acconto);
                        CassaCorrente.ListaAcconti.Add(acconto);
                    }
                    else
                    {
                        progressivo++;
                        // The clone receives the new order value, leaving the source account's
                        // line untouched.
                        Cassadettaglio rigaForm = dett.Clone() as Cassadettaglio;
                        rigaForm.Ordine = progressivo;
                        CassaCorrente.ListaDettaglio.Add(rigaForm);
                    }
                }

                // The source account's own deposit entries are cloned into the merged document as
                // well.
                foreach (Cassaacconti acc in cd.Conto.ListaAcconti)
                {
                    Cassaacconti accontoCorrente = acc.Clone() as Cassaacconti;
                    
                    CassaCorrente.ListaAcconti.Add(accontoCorrente);
                }

              
            }
            
            CassaCorrente.TotaleComplessivo = CassaCorrente.ListaDettaglio.Sum(x => x.Valore);
            CassaCorrente.TotaleComplessivo = FunzioniNumeriche.AggiungiValore( CassaCorrente.TotaleComplessivo, CassaCorrente.TassaSoggiorno);
            CassaCorrente.TotaleDocumento = FunzioniNumeriche.SottraiValore( CassaCorrente.TotaleComplessivo, CassaCorrente.Acconto);
            AggiornaTotaleDocumento();
            AggiornaContante();

            // The totals are refreshed first so that the management page opens on consistent
            // values.
            InfoPage.CambiaPage<UCCassaHotelGestioneRF>(ListaUC, this);
        }

        /// <summary>
        /// Loads the guests for the working date and shows the payer dialog modally. If
        /// OspiteCorrente is set afterwards, each selected account is updated with it. Any failed
        /// update produces one error message, and the page is left in every case.
        /// </summary>
        internal void AssociaOspiteNP()
        {
            ListaOspiti = provider.CaricaOspitiNP(StrutturaFiltro.Id, DatiGeneraliHotel.DataLavoro);
            WPFComponentePagante win = new WPFComponentePagante(this);
            win.ShowDialog();
            // Starts as true, so that closing the dialog without a guest shows no error.
            bool result = true;
            if (OspiteCorrente != null)
            {
                foreach (ContoDifferito cd in ContiDifferitiCorrente.ListaConti.Where(x => x.Selezione))
                {
                    if (!provider.AggiornaOspiteNP(cd.Conto.Id, OspiteCorrente.Id))
                        result = false;
                }
            }
            if (!result)
                System.Windows.MessageBox.Show("Errore nella registrazione dell'ospite!", InfoGlobali.TitoloMessaggio);
            InfoPage.EsciPage(ListaUC);

        }

        internal void CaricaCassaAcconti()
        {
            string tipoAcconto = string.Empty;
            // Each document code maps to bridator own deposit type; any other code leaves tipoAcconto
            // empty.
            switch (TipoDocumentoCorrente.Codice)
            {
                case "RC":
                    tipoAcconto = "DC";
                    break;
                case "RP":
                    tipoAcconto = "EP";
                    break;
                case "RD":
                    tipoAcconto = "ID";
                    break;
            }
            // A saved document loads only bridator own deposit; a new one lists the guest's deposits of
            // the matching type and starts with none chosen.
            if (CassaCorrente.Id != 0)
            {
                CassaAccontoCorrente = provider.CaricaCassaAcconto(CassaCorrente.Id);
                ListaCassaAcconti = new ObservableCollection<Cassaacconti>();
                ListaCassaAcconti.Add(CassaAccontoCorrente);
            }
            else
            {
                // Without a current guest ListaCassaAcconti keeps bridator previous contents.
                if (OspiteCorrente != null)
                   ListaCassaAcconti = provider.CaricaCassaAcconti(OspiteCorrente.Id, tipoAcconto);
                CassaAccontoCorrente = null;
            }
        }
        #endregion

        /// <summary>
        /// Writes the two payment rows of an exchange: the first carries TotaleDocumento under
        /// TipoIncassoDa, the second its negation under TipoIncassoA. A total of 200 gives 200 and
        /// -200. TotaleDocumento must have a value.
        /// </summary>
        internal void AggiornaCambio()
        {
            Cassaincassi incassoDa = null;
            Cassaincassi incassoA = null;
            // An empty list gets two new rows. Otherwise the first two existing rows are reused
            // and overwritten, so the list is expected to hold at least two.
            if (CassaCorrente.ListaIncassi.Count() == 0)
            {
                incassoDa = new Cassaincassi();
                CassaCorrente.ListaIncassi.Add(incassoDa);
                incassoA = new Cassaincassi();
                CassaCorrente.ListaIncassi.Add(incassoA);
            }
            else
            {
                incassoDa = CassaCorrente.ListaIncassi[0];
                incassoA = CassaCorrente.ListaIncassi[1];
            }
            incassoDa.IdTipoIncasso = TipoIncassoDa.Id;
            incassoDa.TipoIncasso = TipoIncassoDa;
            incassoDa.Valore = CassaCorrente.TotaleDocumento.Value;
            incassoA.IdTipoIncasso = TipoIncassoA.Id;
            incassoA.TipoIncasso = TipoIncassoA;
            incassoA.Valore = CassaCorrente.TotaleDocumento.Value * -1;
        }
        #region "metodi di caricamento sospesi"
        /// <summary>
        /// Reads the open items for the activity, the current client and the current document. Each
        /// description gets the document description appended. Document type "IS" keeps only items
        /// whose TipoClifor is "C"; every other type keeps the rest.
        /// </summary>
        internal void CaricaSospesi()
        {
            ListaScadenze = PartiteAperte.LeggiScadenze(StrutturaFiltro.IdAttivita.Value, CliforCorrente.Id, "H", CassaCorrente.Id);
            foreach (Scadenze s in ListaScadenze)
                s.Descrizione = s.Descrizione + " (" + s.DescrizioneDocumento + ")";
            if (TipoDocumentoCorrente.Codice == "IS")
                ListaScadenze = new ObservableCollection<Scadenze>(ListaScadenze.Where(x => x.TipoClifor == "C"));
            else
                ListaScadenze = new ObservableCollection<Scadenze>(ListaScadenze.Where(x => x.TipoClifor != "C"));
        }

        /// <summary>
        /// When ListaScadenze is null the totals keep their previous values, but IncPagCorrente is
        /// always reset to a blank entry.
        /// </summary>
        internal void CalcoloTotaliScadenze()
        {
            if (ListaScadenze != null)

            {
                TotaleImporto = ListaScadenze.Select(s => s.Importo).Sum();
                TotaleAbbuono = ListaScadenze.Select(s => s.Abbuono).Sum();
            }
            IncPagCorrente = new Scadenze();
        }

        /// <summary>
        /// Spreads the part of ImportoTotale not yet covered by Importo plus Abbuono over untouched
        /// items, meaning those with a positive residual and zero amount and write-off. Nothing
        /// happens when the totals already reach ImportoTotale.
        /// </summary>
        internal void SaldoTotale()
        {
            if (TotaleImporto + TotaleAbbuono < ImportoTotale)
            {
                decimal rimanente = ImportoTotale - (TotaleImporto + TotaleAbbuono);
                while (rimanente > 0)
                {
                    // An item filled in a previous pass now has a non-zero Importo, so this search
                    // moves on to the next one; a null result ends the loop when no candidate is
                    // left.
                    Scadenze scadenza = ListaScadenze.FirstOrDefault(x => x.Residuo > 0 && x.Importo == 0 && x.Abbuono == 0);
                    if (scadenza == null)
                        break;
                    // Each item takes the lesser of bridator residual and what is left, e.g. 150 over
                    // residuals 100 and 80 gives 100 then 50.
                    if (scadenza.Residuo >= rimanente)
                    {
                        scadenza.Importo = rimanente;
                    }
                    else
                    {
                        scadenza.Importo = scadenza.Residuo;
                    }
                    rimanente -= scadenza.Importo;
                }
                // Totals are recomputed to include the new amounts before any shortfall is
                // reported. ImportoTotale is cleared whether or not everything was allocated.
                CalcoloTotaliScadenze();
                if (rimanente > 0)
                    System.Windows.MessageBox.Show("Sospesi incapienti (" + rimanente.ToString() + ")!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
                ImportoTotale = 0;
            }
        }

        /// <summary>
        /// Opens the deposit dialog on this view-model; any result other than true reverts the
        /// edited usages.
        /// </summary>
        internal void UtilizzoAcconto()
        {

            WPFCassaHotelAcconti win = new WPFCassaHotelAcconti( this);
            // When the dialog is not confirmed, each changed usage is set back to bridator previous
            // value, discarding the edits.
            if (win.ShowDialog().IsNot(true))
            {
                foreach (Cassaacconti acconto in ListaResiduoAcconto.Where(x => x.Utilizzo != x.UtilizzoPrecedente))
                    acconto.Utilizzo = acconto.UtilizzoPrecedente;

            }
        }

        /// <summary>
        /// Works only for a document with a non-zero client.
        /// </summary>
        internal void UtilizzoAccontoNC()
        {

            if (!CassaCorrente.IdCliente.IsNullOrZero())
            {

                // The residual list is loaded for the structure and the client, then merged with
                // the document's own deposits before the dialog opens.
                ListaResiduoAcconto = provider.CalcolaResiduoAcconto(StrutturaFiltro.Id, CassaCorrente.IdCliente);
                if (CassaCorrente.ListaAcconti.Count() != 0)
                {
                    // UtilizzoAcconti starts from the deposit total already on the document.
                    UtilizzoAcconti = CassaCorrente.Acconto;
                    // Deposits already on the document count as fully used: one missing from the
                    // residual list is added, one present gets bridator amount added to bridator usage.
                    foreach (Cassaacconti acc in CassaCorrente.ListaAcconti)
                    {
                        acc.Utilizzo = acc.Importo;

                        Cassaacconti acconto = ListaResiduoAcconto.FirstOrDefault(x => x.Id == acc.Id);

                        if (acconto == null)
                            ListaResiduoAcconto.Add(acc);
                        else
                            acconto.Utilizzo += acc.Importo;
                    }
                }
                // Computed after the merge, so deposits already on the document are included.
                ResiduoAcconto = ListaResiduoAcconto.Select(x => x.Residuo).Sum();
                WPFCassaHotelAcconti win = new WPFCassaHotelAcconti(this);
                if (win.ShowDialog().IsNot( true))
                {
                    foreach(Cassaacconti acconto in  ListaResiduoAcconto.Where(x => x.Utilizzo != x.UtilizzoPrecedente))
                        acconto.Utilizzo = acconto.UtilizzoPrecedente;
                     
                }
            }
        }


        /// <summary>
        /// Fills ListaSospesiNC from the provider for the current document.
        /// </summary>
        internal void CaricaSospesiNC()
        {
            ListaSospesiNC = provider.CaricaSospesiNC(CassaCorrente);
        }

        /// <summary>
        /// Loads the residual deposits of a registry entry, and shows the deposit area only when
        /// their sum is positive. Under licence "792", reservation deposits are appended and the
        /// visibility is recomputed on the combined sum.
        /// </summary>
        internal void CaricaAcconti(int idanagrafica)
        {
            
            ListaResiduoAcconto = provider.CalcolaResiduoAcconto(StrutturaFiltro.Id, null,idanagrafica);
            ResiduoAcconto = ListaResiduoAcconto.Select(x => x.Residuo).Sum();
            if (ResiduoAcconto > 0)
                VisibilitaAcconto = Visibility.Visible;
            else
                VisibilitaAcconto = Visibility.Collapsed;
            if (InfoGlobali.LicenzaUso == "792")
            {
                ListaResiduoAcconto = new ObservableCollection<Cassaacconti>(ListaResiduoAcconto.Concat(provider.CalcolaResiduoAccontoPrenotazCA( StrutturaFiltro.Id, null, idanagrafica)));
                ResiduoAcconto = ListaResiduoAcconto.Select(x => x.Residuo).Sum();
                if (ResiduoAcconto > 0)
                    VisibilitaAcconto = Visibility.Visible;
                else
                    VisibilitaAcconto = Visibility.Collapsed;
            }
            // The final order is by date, then number, of each deposit's document; every entry is
            // expected to have CassaAcconto set.
            ListaResiduoAcconto = new ObservableCollection<Cassaacconti>(ListaResiduoAcconto.OrderBy(x => x.CassaAcconto.DataDocumento).ThenBy(x => x.CassaAcconto.NumeroDocumento));
        }
        /// <summary>
        /// Filter predicate for Destinatari items, where both criteria must pass. A non-zero
        /// EntitaProgressivo requires an exact match, and a non-empty EntitaDescrizione requires a
        /// case-insensitive substring match done through ToLower. A null item is rejected, and
        /// empty criteria accept every item.
        /// </summary>
        private bool ListaEntitaFiltroDati(object item)
        {
            CassaHotel.Model.Destinatari cassaacconti = (CassaHotel.Model.Destinatari)item;
            if (cassaacconti == null)
            {
                return false;

            }
            if (EntitaProgressivo.IsNot(0))
            {
                if (cassaacconti.Progressivo != EntitaProgressivo)
                    return false;
            }
            if (!string.IsNullOrEmpty( EntitaDescrizione))
            {
                if (!cassaacconti.Descrizione.ToLower().Contains(EntitaDescrizione.ToLower()))
                    return false;
            }

            return true;
        }

        /// <summary>
        /// Prints every account in ContiDifferitiCorrente, selected or not, with the FDListaConti
        /// layout and a single header parameter, in a modal window.
        /// </summary>
        internal void FDStampaListaConti()
        {
            List<ParametriReport> lPar = new List<ParametriReport>();
            ParametriReport par1 = new ParametriReport();
            par1.Nome = "Intestazione1";
            par1.Valore = "Lista documenti da fatturare ";

            lPar.Add(par1);
            ObservableCollection<Model.Cassa> listaRF = new ObservableCollection<Model.Cassa>();
            foreach (ContoDifferito cd in ContiDifferitiCorrente.ListaConti)
                listaRF.Add(cd.Conto);
            ElsatixRepo win = new ElsatixRepo("CassaHotel", listaRF, "FDListaConti.rdlc", lPar);
            win.ShowDialog();
        }
        /// <summary>
        /// Prints every account with the NPListaConti layout. Cancel aborts, Yes sorts by
        /// Intestazione, and No (the default) keeps the list order.
        /// </summary>
        internal void ElencoNonPagato()
        {
            List<ParametriReport> lPar = new List<ParametriReport>();
            ParametriReport par1 = new ParametriReport();
            par1.Nome = "Intestazione1";
            par1.Valore = "Lista documenti con corrispettivo non pagato ";

            lPar.Add(par1);
            ObservableCollection<Model.Cassa> listaRF = new ObservableCollection<Model.Cassa>();
            foreach (ContoDifferito cd in ContiDifferitiCorrente.ListaConti)
                listaRF.Add(cd.Conto);
            MessageBoxResult win = MessageBox.Show("Ordine alfabetico?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNoCancel, MessageBoxImage.Question, MessageBoxResult.No);
            if (win == MessageBoxResult.Cancel)
                return;
            if (win == MessageBoxResult.Yes)
                listaRF = new ObservableCollection<Model.Cassa>(listaRF.OrderBy(o => o.Intestazione));
            ElsatixRepo win1 = new ElsatixRepo("CassaHotel", listaRF, "NPListaConti.rdlc", lPar);
            win1.ShowDialog();
        }


        /// <summary>
        /// Calls the provider only for a non-zero ProgressivoPrenotazione and returns its result;
        /// otherwise it returns null.
        /// </summary>
        internal int? ImpostaPrenotazione()
        {

            int? dataLavoro = null;
            if (CassaCorrente.ProgressivoPrenotazione != 0)
                dataLavoro = provider.ImpostaPrenotazione(CassaCorrente.ProgressivoPrenotazione);
            return dataLavoro;
        }
        #endregion
    }
}

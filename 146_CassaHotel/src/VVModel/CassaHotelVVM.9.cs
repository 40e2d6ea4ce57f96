/*
 * The partial view-model creates, reloads and totals the cash-desk document held in CassaCorrente.
 * Aggiungi runs a dialog to pick a document type (and, for EV/ES, an entity), builds a new Cassa
 * and maps the chosen code to a stored TipoDocumento with its flags. Modifica reloads a saved
 * document by Id and keeps a snapshot in CassaOriginale. Both finish in RichiamoUserControl, which
 * shows the editing control for the type code, resets type-specific state and copies CassaCorrente
 * into CassaPrecedente. For bill-like types it then calls AggiornaTotaleDocumento, which compares
 * the new totals against that copy, so the copy has to exist first.
 */
using System;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Linq;
using System.Transactions;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Data;
using CassaHotel.DataAccess;
using CassaHotel.Model;
using Library = Valdaza.Controlli.Library;
using LibreriaHotel.Valdaza.Controlli.Library;
using Libreria;
using System.Security.Policy;
using Libreria.PartiteAperte;
using LibreriaHotel.Model;
using LibreriaHotel.DataAccess;
using CassaHotel.DataAccess.Model;
using LibreriaStampe.RegistratoreCassa;
using System.Text.Json.Serialization;
using System.Runtime.CompilerServices;
using Controlli.Library;

namespace CassaHotel.VVModel
{
    public partial class CassaHotelVVM : INotifyPropertyChanged
    {
        /// <summary>
        /// Recalculates the totals of CassaCorrente from bridator detail lines and deposits, and marks
        /// the bill as changed when they differ from CassaPrecedente. It expects CassaPrecedente to
        /// be set before it runs.
        /// </summary>
        private void AggiornaTotaleDocumento()
        {   CassaCorrente.TotaleComplessivo = CassaCorrente.ListaDettaglio.Select(s => s.Valore).Sum();
            // The detail values are summed first, and TassaSoggiorno is then combined into the
            // same total through AggiungiValore.
            CassaCorrente.TotaleComplessivo =
                Libreria.FunzioniNumeriche.AggiungiValore(CassaCorrente.TotaleComplessivo,
                    CassaCorrente.TassaSoggiorno);
            
            // Both fields are cleared before they are recomputed, so a category with no usage ends
            // up null instead of keeping a value from an earlier run; the deduction steps below
            // skip null fields.
            CassaCorrente.Acconto = null;
            CassaCorrente.CaparraDeposito = null;

            decimal ValoreImporto;
            
            // Outside credit notes, ListaAcconti usage is split by the type of its source
            // document. Usage from RF or FT sources goes to Acconto, and usage from any other type
            // goes to CaparraDeposito. For example, 50 used from an RF and 30 from another type
            // give Acconto 50 and CaparraDeposito 30.
            if (CassaCorrente.TipoDocumento != "NC")
            {
                ValoreImporto = CassaCorrente.ListaAcconti
                    .Where(x => x.CassaAcconto.TipoDocumento == "RF" || x.CassaAcconto.TipoDocumento == "FT")
                    .Select(s => s.Utilizzo).Sum();
                // A zero sum leaves the field null, so the deductions below never subtract a zero.
                if (ValoreImporto != 0) CassaCorrente.Acconto = ValoreImporto;
                
                ValoreImporto = CassaCorrente.ListaAcconti
                    .Where(x => x.CassaAcconto.TipoDocumento != "RF" && x.CassaAcconto.TipoDocumento != "FT")
                    .Select(s => s.Utilizzo).Sum();
                if (ValoreImporto != 0) CassaCorrente.CaparraDeposito = ValoreImporto;

            }
            else
            {
                // For NC only negative usages count, and the sum is negated so the field is
                // positive. For example, usages of -20 and +10 from FT sources give Acconto 20,
                // because the +10 is ignored.
                ValoreImporto = CassaCorrente.ListaAcconti
                                    .Where(x => (x.CassaAcconto.TipoDocumento == "RF" || x.CassaAcconto.TipoDocumento == "FT") &&
                                                x.Utilizzo < 0)
                                    .Select(s => s.Utilizzo).Sum() * -1;
                if (ValoreImporto != 0) CassaCorrente.Acconto = ValoreImporto;
                
                ValoreImporto = CassaCorrente.ListaAcconti
                                    .Where(x => x.CassaAcconto.TipoDocumento != "RF" && x.CassaAcconto.TipoDocumento != "FT" && x.Utilizzo < 0)
                                    .Select(s => s.Utilizzo).Sum() * -1;
                if (ValoreImporto != 0) CassaCorrente.CaparraDeposito = ValoreImporto;
            }

            // If TotaleComplessivo is null, the block below is skipped: TotaleDocumento stays null
            // and NettoAPagare keeps its previous value.
            CassaCorrente.TotaleDocumento = CassaCorrente.TotaleComplessivo;
            if (CassaCorrente.TotaleComplessivo != null)
            {
                // Sconto and Acconto lower the document total, while CaparraDeposito, ScontoCassa
                // and CorrispettivoNonPagato lower only NettoAPagare. Example: a total of 200 with
                // Sconto 10, Acconto 50 and CaparraDeposito 30 gives TotaleDocumento 140 and
                // NettoAPagare 110.
                if (CassaCorrente.Sconto != null)
                    CassaCorrente.TotaleDocumento = CassaCorrente.TotaleDocumento - CassaCorrente.Sconto;
                if (CassaCorrente.Acconto != null)
                    CassaCorrente.TotaleDocumento = CassaCorrente.TotaleDocumento - CassaCorrente.Acconto;

                CassaCorrente.NettoAPagare = CassaCorrente.TotaleDocumento;
                if (CassaCorrente.CaparraDeposito != null)
                    CassaCorrente.NettoAPagare = CassaCorrente.NettoAPagare - CassaCorrente.CaparraDeposito;
                if (CassaCorrente.ScontoCassa != null)
                    CassaCorrente.NettoAPagare = CassaCorrente.NettoAPagare - CassaCorrente.ScontoCassa;
                if (CassaCorrente.CorrispettivoNonPagato != null)
                    CassaCorrente.NettoAPagare = CassaCorrente.NettoAPagare - CassaCorrente.CorrispettivoNonPagato;
            }
            
            // The message is only a warning; the negative total is kept as computed.
            if (CassaCorrente.TotaleDocumento != null && CassaCorrente.TotaleDocumento < 0)
                MessageBox.Show("ATTENZIONE! Documento negativo!", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Warning);
            
            // These are nullable comparisons, so a value changing to or from null also counts as a
            // change. The flag is only set here, never cleared; Aggiungi and Modifica reset it to
            // false.
            if (CassaCorrente.TotaleComplessivo != CassaPrecedente.TotaleComplessivo ||
                CassaCorrente.TotaleDocumento != CassaPrecedente.TotaleDocumento ||
                CassaCorrente.TassaSoggiorno != CassaPrecedente.TassaSoggiorno)
                swContoModificato = true;
        }

        /// <summary>
        /// AggiornaContante runs after the document totals have been recomputed.
        /// </summary>
        internal void AggiornaTotale()
        {
            AggiornaTotaleDocumento();
            AggiornaContante();
        }


        internal void Aggiungi()
        {
            // Receipt data and the NC suspended list are reset before the dialog, so nothing from
            // the previous document carries over.
            DatiRT = new Libreria.Model.datirt();
            DatiRT.swStampaPdf = false;
            ListaSospesiNC = new ObservableCollection<SospesiNC>();
            
            WPFCassaHotelNuovo f = new WPFCassaHotelNuovo(this);
            bool? s = f.ShowDialog();
            // Only an explicit false cancels; a null dialog result continues.
            if (s == false) return;
        
            EntitaCorrente = null;
            // EV and ES also need an entity picked from those loaded for the working date.
            // Cancelling, or closing without a selection, aborts before any Cassa is created.
            if (TipoDocumentoCorrente.Codice == "EV" || TipoDocumentoCorrente.Codice == "ES")
            {
                ListaEntita = provider.CaricaEntita(DatiGeneraliHotel.DataLavoro);
                ListaEntitaView = CollectionViewSource.GetDefaultView(ListaEntita);
                
                WPFCassaHotelEntita g = new WPFCassaHotelEntita(this);
                s = g.ShowDialog();
                if (s == false) return;
                if (EntitaCorrente == null) return;
            }
            
            // DataLavoro is refreshed from VarieHotel right before it stamps the new document's
            // date.
            DatiGeneraliHotel.DataLavoro = LibreriaHotel.VarieHotel.GetObviTix().DataLavoro;

            CassaCorrente = new Cassa();
            CassaCorrente.Provenienza = "C";
            CassaCorrente.DataDocumento = DatiGeneraliHotel.DataLavoro;
            CassaCorrente.TipoDocumento = TipoDocumentoCorrente.Codice;
            CassaCorrente.IdStrutturaRicettiva = StrutturaFiltro.Id;
            CassaCorrente.TipoCalcolo = "M";

            // A new document starts with payment, suspension, editing and detail entry enabled and
            // variation disabled. The type is locked unless a case below unlocks it.
            swAbilitaIncasso = true;
            swAbilitaSospeso = true;
            swAbilitaModifica = true;
            swAbilitaDettaglio = true;
            swAbilitaVariazione = false;
            swContoModificato = false;
            swAccontoScalare = false;
            swTipoDocumentoModificabile = false;
            
            // TipoDocumento still holds the chosen code here and is mapped to the stored type.
            // TipoDocumentoCorrente.Codice keeps the chosen code, which RichiamoUserControl then
            // uses. Codes with no case (for example DC or IS) are stored unchanged and keep the
            // type locked.
            switch (CassaCorrente.TipoDocumento)
            {
                case "EV":
                case "ES":
                    CassaCorrente.TipoDocumento = "RF";
                    // EV and ES both store RF; ES also marks the bill as deferred with Addebito
                    // "A".
                    if (TipoDocumentoCorrente.Codice == "ES")
                    {
                        CassaCorrente.swDifferito = true;
                        CassaCorrente.Addebito = "A";    
                    }
                    
                    swTipoDocumentoModificabile = true;

                    // CaricaEvento fills CassaCorrente from the chosen entity. Clones of the
                    // loaded lines that have a service and a positive IdAddebitoEvento are kept in
                    // ListaDettagliPrecedenti.
                    provider.CaricaEvento(EntitaCorrente.Id, CassaCorrente, DatiGeneraliHotel);
                    ListaDettagliPrecedenti = new ObservableCollection<Cassadettaglio>();
                    foreach (var d in CassaCorrente.ListaDettaglio.Where(x => x.IdServizi.HasValue && x.IdAddebitoEvento > 0)) ListaDettagliPrecedenti.Add(d.Clone() as Cassadettaglio);
                    AggiornaContante();
                    break;
                case "FD":
                    CassaCorrente.TipoDocumento = "FT";
                    CassaCorrente.TipoFatturazione = "D";

                    swTipoDocumentoModificabile = true;
                    break;
                case "SF":
                    CassaCorrente.TipoDocumento = "RF";
                    CassaCorrente.swDifferito = true;
                    CassaCorrente.Addebito = "A";
                    
                    swTipoDocumentoModificabile = false;
                    break;
                case "NP":
                    CassaCorrente.TipoDocumento = "RF";
                    CassaCorrente.TipoFatturazione = "D";
                    
                    swTipoDocumentoModificabile = true;
                    break;
                case "RF" or "FT":
                    swTipoDocumentoModificabile = true;
                    break;
                // AF is stored as an FT with FE data carrying TD17. The sezionale is taken from
                // the hotel settings only when that value is set and non-zero, and it is narrowed
                // to a byte.
                case "AF":
                    CassaCorrente.TipoDocumento = "FT";
                    CassaCorrente.TipoFatturazione = "M";

                    swTipoDocumentoModificabile = false;
                    CassaCorrente.DatiFe = new Datife() { 
                        CodiceAutoFattura = "TD17" };
                    CassaCorrente.DatiFeDoc = new Datifedocumenti();
                    
                    if(!Libreria.FunzioniNumeriche.IsNullOrZero(DatiGeneraliHotel.SezionaleAutoFatture)) CassaCorrente.Sezionale = (byte)DatiGeneraliHotel.SezionaleAutoFatture;
                    break;
                // NR is stored as an NC with FE code TD04 and uses the same sezionale rule as AF.
                case "NR":
                    CassaCorrente.TipoDocumento = "NC";
                    CassaCorrente.TipoFatturazione = "M";

                    swTipoDocumentoModificabile = false;
                    CassaCorrente.DatiFe = new Datife() { 
                        CodiceAutoFattura = "TD04" };
                    CassaCorrente.DatiFeDoc = new Datifedocumenti();

                    if(!Libreria.FunzioniNumeriche.IsNullOrZero(DatiGeneraliHotel.SezionaleAutoFatture)) CassaCorrente.Sezionale = (byte)DatiGeneraliHotel.SezionaleAutoFatture;
                    break;
            }
            
            RichiamoUserControl();
        }

        internal void Modifica()
        {
            DatiRT = new Libreria.Model.datirt();
            
            // The document is reloaded by the Id of the current one. First throws if its stored
            // type is not in ListaTipiDocumento.
            CassaCorrente = provider.CaricaDatiCassa(CassaCorrente.Id);
            TipoDocumentoCorrente = ListaTipiDocumento.First(x => x.Codice == CassaCorrente.TipoDocumento);
            
            ListaSospesiNC = new ObservableCollection<SospesiNC>();
            // Suspended items for a credit note are loaded only when it has a client; otherwise
            // the list stays empty.
            if (CassaCorrente.TipoDocumento == "NC")
            {
                ListaSospesiNC = new ObservableCollection<SospesiNC>();
                if (CassaCorrente.IdCliente != null) ListaSospesiNC = provider.CaricaSospesiNC(CassaCorrente);
            }
            
            
            // An FE code overrides the current type: TD04 maps to NR, TD02 to FT, and any other
            // non-empty code to AF. This matches the codes that Aggiungi writes.
            if (CassaCorrente.DatiFe != null && !string.IsNullOrEmpty(CassaCorrente.DatiFe.CodiceAutoFattura))
            {
                if (CassaCorrente.DatiFe.CodiceAutoFattura == "TD04") TipoDocumentoCorrente = ListaTipiDocumentoNuovi.First(x => x.Codice == "NR");
                else if (CassaCorrente.DatiFe.CodiceAutoFattura == "TD02") TipoDocumentoCorrente = ListaTipiDocumentoNuovi.First(x => x.Codice == "FT");
                else TipoDocumentoCorrente = ListaTipiDocumentoNuovi.First(x => x.Codice == "AF");
            }

            // A saved document cannot have its details or header edited, but variation is enabled.
            swAbilitaIncasso = true;
            swAbilitaSospeso = true;
            swAbilitaModifica = false;
            swAbilitaDettaglio = false;
            swAbilitaVariazione = true;
            swContoModificato = false;
            swTipoDocumentoModificabile = false;

            // swAccontoScalare follows TipoCalcolo "S". Aggiungi sets "M", so new documents start
            // without it.
            if (CassaCorrente.TipoCalcolo == "S")
                swAccontoScalare = true;
            else
                swAccontoScalare = false;

            // This snapshot is taken right after loading, before RichiamoUserControl or the user
            // changes anything.
            CassaOriginale = CassaCorrente.Clone() as Cassa;

            // Receipt data is read only for an RF that has a receipt number, keyed by "H" and the
            // Id. If nothing is returned, it falls back to an empty datirt.
            if (CassaCorrente.TipoDocumento == "RF" && !Libreria.FunzioniNumeriche.IsNullOrZero(CassaCorrente.NumeroScontrino))
            {
                DatiRT = LibreriaStampe.RegistratoreCassa.DatiRT.LeggiRT("H", CassaCorrente.Id);
                if (DatiRT == null) DatiRT = new Libreria.Model.datirt();
            }
            
            RichiamoUserControl();
        }
        
        internal void RichiamoUserControl()
        {
            // Totals are recomputed only for the bill-like types. The DC/EP/ID, FF, CP and default
            // branches turn this off.
            bool swCalcolaTotale = true;
            VisibilitaAcconto = Visibility.Collapsed;
            
            switch (TipoDocumentoCorrente.Codice)
            {
                case "EV" or "ES" or "FT" or "IC" or "NC" or "RF" or "SF" or "AF" or "NR":
                    Libreria.InfoPage.VediPage<UCCassaHotelGestioneRF>(ListaUC, this);
                    break;
                case "DC" or "EP" or "ID":
                    swCalcolaTotale = false;
                    Libreria.InfoPage.VediPage<UCCassaHotelGestioneDC>(ListaUC, this);
                    break;
                case "RC" or "RP" or "RD":
                    // The RC, RP and RD control starts with the guest and deposit lists cleared.
                    ListaOspiti = null;
                    ListaCassaAcconti = null;
                    Libreria.InfoPage.VediPage<UCCassaHotelGestioneRC>(ListaUC, this);
                    break;
                case "FF":
                    swCalcolaTotale = false;
                    if(!Libreria.FunzioniNumeriche.IsNullOrZero(CassaCorrente.IdCliente)) CliforCorrente = ListaCliforCompleta.FirstOrDefault(x => x.Id == CassaCorrente.IdCliente);
                    Libreria.InfoPage.VediPage<UCCassaHotelGestioneFF>(ListaUC, this);
                    break;
                case "IS" or "PF":
                    // All incasso state is reset first. A saved document then takes its client and
                    // its first incasso, and the client selector is disabled.
                    IncPagCorrente = null;
                    ListaScadenze = null;
                    swScadenza = false;
                    CliforCorrente = null;
                    swCliforIncassi = true;
                    
                    CassaIncassiCorrente = null;
                    ImportoTotale = 0;
                    if (CassaCorrente.Id != 0)
                    {
                        CliforCorrente = ListaCliforCompleta.FirstOrDefault(x => x.Id == CassaCorrente.IdCliente);
                        swCliforIncassi = false;
                        
                        if (CassaCorrente.ListaIncassi != null && CassaCorrente.ListaIncassi.Count() != 0) CassaIncassiCorrente = CassaCorrente.ListaIncassi[0];
                    }
                    // When there is no incasso yet, a new one is added to ListaIncassi. It uses
                    // the first type with TipoCBI 1, falling back to TipoIncassoContanti.
                    if (CassaIncassiCorrente == null)
                    {
                        CassaIncassiCorrente = new Cassaincassi();
                        CassaIncassiCorrente.TipoIncasso = ListaTipiIncasso.FirstOrDefault(x => x.TipoCBI == 1);
                        if (CassaIncassiCorrente.TipoIncasso == null) CassaIncassiCorrente.TipoIncasso = TipoIncassoContanti;
                        CassaCorrente.ListaIncassi.Add(CassaIncassiCorrente);
                    }

                    Libreria.InfoPage.VediPage<UCCassaHotelGestioneIS>(ListaUC, this);
                    break;
                case "OC":
                    ListaOspiti = null;
                    
                    // A new OC uses cash on both sides. A saved one reads its first two incassi as
                    // the "from" and "to" types, so it must have at least two.
                    if (CassaCorrente.Id == 0)
                    {
                        TipoIncassoDa = TipoIncassoContanti;
                        TipoIncassoA = TipoIncassoContanti;
                    }
                    else
                    {
                        TipoIncassoDa = CassaCorrente.ListaIncassi[0].TipoIncasso;
                        TipoIncassoA = CassaCorrente.ListaIncassi[1].TipoIncasso;    
                    }
                    
                    Libreria.InfoPage.VediPage<UCCassaHotelGestioneOC>(ListaUC, this);
                    break;
                case "FD":
                    // FD starts from the deferred accounts of the current structure, with no year
                    // or month filter.
                    ListaContiDifferiti = provider.CaricaContiDaFatturare(StrutturaFiltro.Id);
                    AnnoFD = null;
                    MeseFD = null;
                    Libreria.InfoPage.VediPage<UCCassaHotelFiltroFD>(ListaUC, this);
                    break;
                case "NP":
                    ContiDifferitiCorrente = provider.CaricaContiNonPagati(StrutturaFiltro.Id);
                    Libreria.InfoPage.VediPage<UCCassaHotelFiltroNP>(ListaUC, this);
                    break;
                case "CP":
                    Libreria.InfoPage.VediPage<UCCassaHotelGestioneCP>(ListaUC, this);
                    swCalcolaTotale = false;
                    break;
                default:
                    Libreria.InfoPage.VediPage<UCCassaHotelGestioneVS>(ListaUC, this);
                    swCalcolaTotale = false;
                    break;
            }

            // The snapshot is taken before the totals run, so AggiornaTotaleDocumento marks the
            // bill as changed only when its recomputed totals differ from the values loaded or
            // built before this call.
            CassaPrecedente = CassaCorrente.Clone() as Cassa;
            if (swCalcolaTotale) AggiornaTotaleDocumento();
        }
    }
}

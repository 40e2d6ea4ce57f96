using GestioneAnagrafica;
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Model;
using GestioneAnagrafica.View.Interfaccia;
using GestioneAnagrafica.VVMOdel.Comune;
using HACCP.Model;
using HACCP.View.Etichette;
using HACCP.View.Interfaccia;
using HACCP.View.UserControls;
using Libreria;
using Libreria.Converters;
using Libreria.DataAccess;
using Libreria.Formattazioni;
using Libreria.MessageBoxReg;
using Libreria.MVVM;
using Libreria.MVVM.Converters;
using Libreria.MVVM.DelegateCommand;
using LibreriaMagazzino;
using LibreriaMagazzino.Model;
using LibreriaMagazzino.Model.ViewModel;
using LibreriaMagazzino.VVModel.MagazzinoModel;
using Main;
using Microsoft.Win32;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Data;
using System.Dynamic;
using System.Linq;
using System.Runtime.CompilerServices;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Controls.Primitives;
using System.Windows.Documents;
using System.Windows.Interop;
using System.Windows.Media.Media3D;
using System.Xaml;
using static GestioneAnagrafica.Model.AnagraficaReparti;
using static GestioneAnagrafica.Model.GestioneAnagraficaModel;
using static GestioneAnagrafica.Model.ListaAnagrafiche;
using static LibreriaMagazzino.Enumeratori;
using static LibreriaMagazzino.Stampa;

namespace HACCP.VVModel
{
    public partial class HACCPVVM : ZENRELORModel
    {
        internal void ModificaManutenzione(Articolimanutenzioni oggettoselezionato)
        {
            if (oggettoselezionato == null || oggettoselezionato.Id == 0)
                return;
            // First throws if the selected row is no longer in ElencoManutenzioni, for example
            // after the list has been reloaded.
            ManutenzioneArticolo = ElencoManutenzioni.First(x => x.Id == oggettoselezionato.Id);
            CraManutenzione.IdArticolo = ManutenzioneArticolo.IdArticolo;
            UCHMA.CraManutenzione.DataContext = CraManutenzione;
            UCHMA.CraManutenzione.AggiornaDataContext();
            UCHMA.CraManutenzione.IsEnabled = true;
            swManutenzione = true;
            UCHMA.CraManutenzione.Focus();
        }

        internal void CancellaManutenzioneArticolo()
        {
            // A maintenance entry linked to an expiry gets a stronger warning, because confirming
            // also deletes that expiry.
            if (ManutenzioneArticolo.IdScadenza.IsNullOrZero() == false)
            {
                if (MessageBox.Show("Manutenzione collegata ad una scadenza. Confermi la cancellazione della manutenzione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Warning, MessageBoxResult.No) == MessageBoxResult.No)
                    return;
            }
            else
            {
                if (MessageBox.Show("Confermi la cancellazione della manutenzione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Warning, MessageBoxResult.No) == MessageBoxResult.No)
                    return;
            }
            // The linked expiry is deleted before the maintenance entry itself.
            if (ManutenzioneArticolo.IdScadenza.IsNullOrZero() == false)
                provider.CancellaScadenzaManutenzione(ManutenzioneArticolo.IdScadenza);
            provider.CancellaManutenzione(ManutenzioneArticolo.Id);
            CaricaManutenzioni();
            // After a deletion the edit area is reset to an empty, disabled state, so a later save
            // cannot point to the removed Id.
            ManutenzioneArticolo = new Articolimanutenzioni();
            CraManutenzione = new ControlloRicercaArticoli();
            UCHMA.CraManutenzione.DataContext = CraManutenzione;
            UCHMA.CraManutenzione.AggiornaDataContext();
            UCHMA.CraManutenzione.IsEnabled = false;
            swManutenzione = false;
        }

        internal void StampaManutenzioneArticoli()
        {
            AnagraficaStampe anagsede = Varie.GetAnagrafica(AziendaCorrente.IdAnagrafica);
            List<ParametriReport> listaParametri = new List<ParametriReport>();
            listaParametri.Add(new ParametriReport { Nome = "RagionprineVaneAzienda", Valore = AziendaCorrente.RagionprineVane });
            listaParametri.Add(new ParametriReport { Nome = "IndirizzoAzienda", Valore = anagsede.Indirizzo });
            listaParametri.Add(new ParametriReport { Nome = "LocalitaAzienda", Valore = anagsede.Localita });

            ObservableCollection<ElencoManutenzioniArticoli> lista = new ObservableCollection<ElencoManutenzioniArticoli>();
            foreach (Articolimanutenzioni manutenzione in ElencoManutenzioni)
            {
                ElencoManutenzioniArticoli el = new ElencoManutenzioniArticoli();
                el.DataManutenzione = manutenzione.DataManutenzione;
                el.CodiceArticolo = manutenzione.CodiceArticolo;
                el.DescrizioneArticolo = manutenzione.DescrizioneArticolo;
                el.Fornitore = manutenzione.Fornitore;
                // First throws if a maintenance entry refers to an intervention type or a
                // technician that is no longer in the loaded lists.
                TipiInterventi tipointer = ElencoInterventi.First(x => x.Id == manutenzione.IdTipoIntervento);
                el.TipoIntervento = tipointer.Descrizione;
                Tecnici tec = ListaTecnici.First(x => x.Id == manutenzione.IdTecnicoFirma);
                el.Tecnico = tec.RagionprineVane;
                lista.Add(el);
            }
            // The rows are sorted by date and then by item code, so the print order does not
            // depend on the order of ElencoManutenzioni.
            lista = new ObservableCollection<ElencoManutenzioniArticoli>(lista.OrderBy(x => x.DataManutenzione).ThenBy(c => c.CodiceArticolo));

            ElsatixRepo elsatixRepo = new ElsatixRepo("HACCP", lista, "HACCPManutenzioniArticoli.rdlc", listaParametri);
            elsatixRepo.Show();
        }
        
        internal void CaricaNonConforme()
        {
            // Requires an item plus at least one of expiry date, lot or serial number; without one
            // of them the movement search would match every movement of the item.
            if (Cra.IdArticolo.IsNullOrZero() || (NCDataScadenza.IsNullOrZero() && string.IsNullOrEmpty(NCLotto) && string.IsNullOrEmpty(NCMatricola)))
            {
                MessageBox.Show("Impostare i dati correttamente", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }
            var lista = LeggiMovimenti();
            // Keeps only "F" movements, ordered by IdClifor, so the first row gives the supplier
            // and purchase document printed on the recall notice.
            lista = new ObservableCollection<ListaMovimenti>(lista.Where(x => x.TipoRichiesta == "F").OrderBy(x => x.IdClifor));
            ListaRitiro = new ObservableCollection<StampaRitiro>();
            NCDatiLotto = lista.FirstOrDefault();
            // With no matching purchase movement, ListaRitiro stays empty, which also turns
            // StampaNonConforme into a no-op.
            if (NCDatiLotto == null)
                return;
            ObservableCollection<EsistenzaMovimentazionearticoli> clifor = Lotti.GetEsistenzaScadenzaLottiMatricola((int)Cra.IdArticolo, IdDepositoAbbattimento);
            foreach (EsistenzaMovimentazionearticoli item in clifor)
            {
                // Matches on the lot only; expiry date and serial number do not filter the stock
                // rows, and rows with zero stock are skipped.
                if (item.IdArticolo== (int)Cra.IdArticolo && item.Lotto == NCLotto && item.Esistenza != 0)
                {
                    StampaRitiro rit = new StampaRitiro();
                    rit.Quantita = item.Esistenza;
                    Deposito dep = ListaDepositi.FirstOrDefault(x => x.Id == item.IdDeposito);
                    if (dep != null)
                        rit.Deposito = dep.Descrizione;
                    ListaRitiro.Add(rit);
                }
            }
        }

        internal void StampaNonConforme()
        {
            if (ListaRitiro == null || ListaRitiro.Count() == 0)
                return;
            ClientiFornitori fornitore = provider.GetFornitore((int)NCDatiLotto.IdClifor);
            AnagraficaStampe anagsede = Varie.GetAnagrafica(AziendaCorrente.IdAnagrafica);
            Anagrafica anag = GestioneAnagraficaProvider.GetAnagrafica(AziendaCorrente.IdAnagrafica);

            List<ParametriReport> parametriReports = new List<ParametriReport>();
            parametriReports.Add(new ParametriReport { Nome = "RagionprineVaneAzienda", Valore = AziendaCorrente.RagionprineVane });
            parametriReports.Add(new ParametriReport { Nome = "IndirizzoAzienda", Valore = anagsede.Indirizzo });
            parametriReports.Add(new ParametriReport { Nome = "ComuneAzienda", Valore = anagsede.Localita });
            // Place and print date are merged here, for example "Roma, 01/02/2023", while
            // ComuneAzienda carries the place alone.
            parametriReports.Add(new ParametriReport { Nome = "LocalitaAzienda", Valore = $"{anagsede.Localita}, {NCDataStampa.ToShortDateString()}"});
            parametriReports.Add(new ParametriReport { Nome = "FaxAzienda", Valore = anag.NumeroFax });
            parametriReports.Add(new ParametriReport { Nome = "EmailAzienda", Valore = anag.IndirizzoEmail });
            // Falls back to an empty name when no technician has been chosen or the Id is not
            // found.
            parametriReports.Add(new ParametriReport { Nome = "ResponsabileAzienda", Valore = ListaTecnici.FirstOrDefault(x => x.Id == NCIdTecnicoFirma) != null ? ListaTecnici.FirstOrDefault(x => x.Id == NCIdTecnicoFirma).RagionprineVane : "" });
            parametriReports.Add(new ParametriReport { Nome = "swIntestazioneAzienda", Valore = swNCIntestazioneAzienda ? "S" : "N" });
            Articoli articolo = LibreriaMagazzino.DataAccess.ArchiviProvider.GetArticolo((int)Cra.IdArticolo);
            parametriReports.Add(new ParametriReport { Nome = "Articolo", Valore = articolo.Descrizione });
            parametriReports.Add(new ParametriReport { Nome = "Lotto", Valore = NCDatiLotto.Lotto });
            parametriReports.Add(new ParametriReport { Nome = "Fornitore", Valore = fornitore.RagionprineVane });
            parametriReports.Add(new ParametriReport { Nome = "NumeroDocumento", Valore = NCDatiLotto.NumeroDocumento });
            parametriReports.Add(new ParametriReport { Nome = "DataDocumento", Valore = NCDatiLotto.DataMovimento.ToShortDateString() });
            parametriReports.Add(new ParametriReport { Nome = "Annotazione", Valore = NCAnnotazione });
            ElsatixRepo elsatixRepo = null;
            elsatixRepo = new ElsatixRepo("HACCP", ListaRitiro, "HACCPRitiro.rdlc", parametriReports);
            elsatixRepo.Show();

            // The write-off is booked only when a document type for expiries is configured, and it
            // happens after the notice is shown. Reloading afterwards rebuilds ListaRitiro from
            // the updated stock.
            if (IdDocumentoMagazzinoScadenze.IsNullOrZero() == false)
                CreaScaricoNonConforme();
            // Reloading after a write-off shows the remaining stock, so printing again books only
            // what is still left.
            CaricaNonConforme();
        }

        public ObservableCollection<ListaMovimenti> LeggiMovimenti()
        {
            ObservableCollection<ListaMovimenti> risultato = provider.GetMovimenti(IdDepositoAbbattimento, Cra.IdArticolo, NCDataScadenza, NCLotto, NCMatricola);

            foreach (ListaMovimenti item in risultato)
            {
                Articoli articolo = LibreriaMagazzino.DataAccess.ArchiviProvider.GetArticolo(item.IdArticolo);
                // For "V" items, the expiry is read from the lot detail of loading documents
                // ("+"), because the movement row alone may not carry it.
                if (articolo.GestioneScadenze == "V")
                {
                    // First throws if a movement's causale has no matching document type in
                    // ListaDocumentiMagazzino.
                    Documentimagazzino docmagazzino = ListaDocumentiMagazzino.First(x => x.Codice == item.Causale);
                    if (docmagazzino.GestioneLotti == "+")
                    {
                        Movimentazionearticoli movarti = LibreriaMagazzino.MovimentiMagazzino.GetMovimentiArticoli(item.IdMovimentoMagazzinoArticoli).FirstOrDefault(x => x.DataScadenza.HasValue);
                        if (movarti != null)
                            item.DataScadenza = movarti.DataScadenza;
                    }
                }
            }
            ObservableCollection<ListaMovimenti> risultato2 = risultato;

            return risultato2;
        }

        private void CreaScaricoNonConforme()
        {
            bool condelimballi = true;
            bool conmalvasia = true;
            Documentimagazzino docmag = ListaDocumentiMagazzino.First(x => x.Id == IdDocumentoMagazzinoScadenze);
            Deposito deposito = ListaDepositi.First(x => x.Id == IdDepositoAbbattimento);
            
            Movimentimagazzino Tmovmag = new Movimentimagazzino
            {
                IdAzienda = InfoGlobali.IdAziendaCorrente.Value,
                Sezionale = 1,
                IdDocumentiMagazzino = IdDocumentoMagazzinoScadenze.Value,
                DataDocumento = NCDataStampa,
                DataConsegnaMerce = NCDataStampa
            };

            AggiornaNumeroDocumento(Tmovmag, docmag, deposito);
            Tmovmag.IdDeposito = deposito.Id;
            if (docmag.NumeratoreAlternativo.HasValue)
                Tmovmag.IdNumeratoreDocumenti = (int)docmag.NumeratoreAlternativo.Value;
            else
                Tmovmag.IdNumeratoreDocumenti = docmag.Id;

            //preparo l'oggetto lista
            Tmovmag.ListaMovimentiArticoli = new ObservableCollection<Movimentimagazzinoarticoli>();
            Tmovmag.ListaMovimentiConti = new ObservableCollection<Movimentimagazzinoconti>();
            Tmovmag.ListaMovimentiIva = new ObservableCollection<Movimentimagazzinoiva>();
            // Saves the header once with empty lists, so that the header has an Id before the
            // article rows are added by AggiornaArticoli; the second call after the totals saves
            // the completed document.
            LibreriaMagazzino.MovimentiMagazzino.AggiornaMovimento(Tmovmag, true);
            StampaRitiro RitiroNonConforme = this.ListaRitiro.First();
            // Writes off only the quantity of the first recall row, found in the first warehouse
            // listed; any other warehouses holding the lot are not booked here.
            AggiornaArticoli(Tmovmag, docmag, deposito, condelimballi, conmalvasia, (int)Cra.IdArticolo, (int)IdDepositoAbbattimento, NCDataStampa, RitiroNonConforme.Quantita);
            LibreriaMagazzino.MovimentiMagazzino.CalcoloTotaleDocumento(docmag, Tmovmag, false, DGMagazzino);
            LibreriaMagazzino.MovimentiMagazzino.CalcoloTotaliDocumento(Tmovmag);
            LibreriaMagazzino.MovimentiMagazzino.AggiornaMovimento(Tmovmag, false);

            Articoli artico = LibreriaMagazzino.DataAccess.ArchiviProvider.GetArticolo((int)cra.IdArticolo);
            Movimentimagazzinoarticoli movart = Tmovmag.ListaMovimentiArticoli.First();
            bool swlotto = false;
            if (string.IsNullOrEmpty(artico.GestioneScadenze) == false)
            {
                if (artico.GestioneScadenze == "A")
                    swlotto = true;
                if (artico.GestioneScadenze == "V" && docmag.GestioneLotti == "-")
                    swlotto = true;
            }
            // A lot detail row is written when the document manages lots and the item has lots,
            // when the item tracks expiry in a way that needs a lot on unloading, or when the item
            // tracks serial numbers.
            if ((string.IsNullOrEmpty(docmag.GestioneLotti) == false && artico.swLotti == true) || swlotto == true || string.IsNullOrEmpty(artico.GestioneMatricole) == false)
            {
                Movimentazionearticoli movarticoli = new Movimentazionearticoli();
                // Links the lot detail to the first article row, which only exists with an Id
                // after the second AggiornaMovimento; moving this block earlier would leave the
                // link without a key.
                movarticoli.IdMovimentiMagazzinoArticoli  = (int)movart.Id;
                movarticoli.DataScadenza = NCDataScadenza;
                movarticoli.Lotto = NCLotto;
                movarticoli.Quantita = RitiroNonConforme.Quantita;
                LibreriaMagazzino.MovimentiMagazzino.AggiornaMovimento(movarticoli);
            }
        }

        internal void ElencoNonConforme()
        {
            AnnoCorrente = DateTime.Now.Year;
            MeseCorrente = DateTime.Now.Month;
            swPeriodo = Visibility.Visible;
            IdDocumentoMagazzinoProduzione = null;
            // The dialog starts on the current month and year with the expiry document type
            // preselected; the user may change both before the list is read.
            if (ListaDocumentiMagazzino.FirstOrDefault(x => x.Id == IdDocumentoMagazzinoScadenze) != null)
                IdDocumentoMagazzinoProduzione = ListaDocumentiMagazzino.FirstOrDefault(x => x.Id == IdDocumentoMagazzinoScadenze).Id;
            WPFHACCPPeriodo windows = new WPFHACCPPeriodo(this);
            windows.ShowDialog();
            // Only an explicit false counts as cancel; closing the dialog with a null result still
            // goes on to print.
            if (windows.DialogResult.HasValue && windows.DialogResult.Value == false)
                return;

            ObservableCollection<ElencoNonConforme> lista = new ObservableCollection<ElencoNonConforme>();

            ObservableCollection<ListaMovimentiMagazzino> movmag = provider.LeggiMovimenti(IdDocumentoMagazzinoProduzione, MeseCorrente, AnnoCorrente);
            if (movmag == null || movmag.Count() == 0)
                return;
            foreach (ListaMovimentiMagazzino Tmovmag in movmag)
            {
                ObservableCollection<Movimentimagazzinoarticoli> articoliprod = provider.LeggiMovimenti(Tmovmag.Id);
                Deposito dep = ListaDepositi.First(x => x.Id == Tmovmag.IdDeposito);
                foreach (Movimentimagazzinoarticoli artic in articoliprod)
                {
                    ObservableCollection<Movimentazionearticoli> movlottimatr = LibreriaMagazzino.MovimentiMagazzino.GetMovimentiArticoli(artic.Id);
                    Articoli articolo = LibreriaMagazzino.DataAccess.ArchiviProvider.GetArticolo((int)artic.IdArticolo);
                    ElencoNonConforme nonco = new ElencoNonConforme();
                    nonco.Deposito = dep.Descrizione;
                    nonco.CodiceArticolo = articolo.Codice;
                    nonco.DescrizioneArticolo = articolo.Descrizione;
                    nonco.DataMovimento = Tmovmag.DataMovimento;
                    // First throws when an article row has no lot detail; only the first lot of
                    // each row is listed.
                    nonco.Lotto = movlottimatr.First().Lotto;
                    // Value throws if an article row has no quantity.
                    nonco.Quantita = artic.Quantita.Value;
                    lista.Add(nonco);
                }
            }
            AnagraficaStampe anagsede = Varie.GetAnagrafica(AziendaCorrente.IdAnagrafica);

            List<ParametriReport> listaParametri = new List<ParametriReport>();
            listaParametri.Add(new ParametriReport { Nome = "RagionprineVaneAzienda", Valore = AziendaCorrente.RagionprineVane });
            listaParametri.Add(new ParametriReport { Nome = "IndirizzoAzienda", Valore = anagsede.Indirizzo });
            listaParametri.Add(new ParametriReport { Nome = "LocalitaAzienda", Valore = anagsede.Localita });
            // Formats the period as a two-digit month and four-digit year, for example "03/2024".
            listaParametri.Add(new ParametriReport { Nome = "Periodo", Valore = $"{MeseCorrente:00}/{AnnoCorrente:0000}" });
            ElsatixRepo elsatixRepo = new ElsatixRepo("HACCP", lista, "HACCPNonConforme.rdlc", listaParametri);
            elsatixRepo.Show();
        }

        /// <summary>
        /// Resets both the cleaning types and the warehouse sub-list to a neutral state. UCHLP may
        /// still be null here because this also runs before the user control exists.
        /// </summary>
        internal void ImpostaInizioLavoroPulizia()
        {
            LavoriPulizia = provider.LeggiPulizie();
            LavoroPulizia = new LavoriPulizia();
            if (UCHLP != null)
            {
                UCHLP.btnAggiorna.IsEnabled = false;
                UCHLP.btnCancella.IsEnabled = false;
            }
            swLavoroPulizia = false;

            ListaDepositoPulizia = new ObservableCollection<Depositopulizie>();
            DepositoPulizia = new Depositopulizie();
            if (UCHLP != null)
            {
                UCHLP.btnNuovoDeposito.IsEnabled = false;
                UCHLP.btnAggiornaDeposito.IsEnabled = false;
                UCHLP.btnCancellaDeposito.IsEnabled = false;
            }
            swDepositoPulizie = false;
        }

        internal void NuovoLavoroPulizia()
        {
            LavoroPulizia = new LavoriPulizia();
            // New cleaning types are stored in a shared table, and "TIPOPUL" marks their kind.
            LavoroPulizia.TipoTabella = "TIPOPUL";
            UCHLP.btnAggiorna.IsEnabled = true;
            swLavoroPulizia = true;
            UCHLP.txtCodice.Focus();
        }

        internal void AggiornaPulizia()
        {
            provider.AggiornaTipoPulizia(LavoroPulizia);
            ImpostaInizioLavoroPulizia();
        }

        internal void ModificaPulizia(LavoriPulizia lavoro)
        {

            if (lavoro == null)
                return;
            LavoroPulizia = LavoriPulizia.FirstOrDefault(x => x.Id == lavoro.Id);
            if (LavoroPulizia == null)
                return;
            // Loads the warehouses of the selected type and enables adding more; the warehouse
            // section is reachable only after a type has been selected.
            ListaDepositoPulizia = provider.LeggiDepositoPulizie(LavoroPulizia.Id);
            UCHLP.btnAggiorna.IsEnabled = true;
            UCHLP.btnCancella.IsEnabled = true;
            swDepositoPulizie = true;
            UCHLP.btnNuovoDeposito.IsEnabled = true;
            UCHLP.txtCodice.Focus();
        }
        
        internal void CancellaPulizia()
        {
            if (MessageBox.Show("Confermi la cancellazione del tipo pulizia?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Warning, MessageBoxResult.No) == MessageBoxResult.No)
                return;
            provider.CancellaTipoPulizia(LavoroPulizia.Id);
            ImpostaInizioLavoroPulizia();
        }

        internal void ImpostaInizioLavoroDepositoPulizia()
        {
            ListaDepositoPulizia = provider.LeggiDepositoPulizie(LavoroPulizia.Id);
            DepositoPulizia = new Depositopulizie();
            UCHLP.btnNuovoDeposito.IsEnabled = true;
            UCHLP.btnAggiornaDeposito.IsEnabled = false;
            UCHLP.btnCancellaDeposito.IsEnabled = false;
            swDepositoPulizie = false;
        }

        internal void NuovoDepositoPulizia()
        {
            DepositoPulizia = new Depositopulizie();
            // A new warehouse row is tied to the current cleaning type, so a type must be selected
            // first.
            DepositoPulizia.IdTipoPulizia = LavoroPulizia.Id;
            UCHLP.btnAggiornaDeposito.IsEnabled = true;
            swDepositoPulizie = true;
        }

        internal void AggiornaDepositoPulizia()
        {
            provider.AggiornaDepositoPulizia(DepositoPulizia);
            ImpostaInizioLavoroDepositoPulizia();
        }

        internal void ModificaDepositoPulizia(Depositopulizie deplav)
        {
            if (deplav == null)
                return;
            DepositoPulizia = ListaDepositoPulizia.FirstOrDefault(x => x.Id == deplav.Id);
            // Checks LavoroPulizia, not the DepositoPulizia found above, so DepositoPulizia can be
            // null when the buttons get enabled.
            if (LavoroPulizia == null)
                return;
            UCHLP.btnAggiornaDeposito.IsEnabled = true;
            UCHLP.btnCancellaDeposito.IsEnabled = true;
            swDepositoPulizie = true;
            UCHLP.cmbDeposito.Focus();
        }
    }
}

/*
 * Code-behind logic for the article view model covering stock display, department links,
 * translations, spare parts and consumables, and a bulk "end of use" date update. Stock figures
 * come from Giacenze.CalcoloGiacenze, which receives lists of article ids and deposit ids built
 * here; the resulting rows are turned into display rows or summed per article. Department,
 * translation and spare-part editing each follow the same cycle: a current record is created or
 * cloned, saved or deleted through provider, and then the list is reloaded from provider. Several
 * methods rely on ItemCorrente, StrutturaCorrente, ListaReparti, ListaDepositi and the user
 * controls already being set.
 */
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using Articoli.DataAccess;
using Articoli.Model;
using GestioneAnagrafica.Model;
using LibreriaMagazzino;
using LibreriaMagazzino.DataAccess;
using LibreriaMagazzino.Model;

using Libreria;
using Controlli.Command;
using System.Xml.Linq;
using System.Data;
using Giacenze = LibreriaMagazzino.Giacenze;


namespace Articoli.VVModel
{
    public partial class ArticoliVVM : INotifyPropertyChanged
    {
        #region LE4
        /// <summary>
        /// Can-execute check for saving the current spare-part link, with a side effect:
        /// IsDuplicate is cleared and then set again on every evaluation. A link counts as a
        /// duplicate when another row with a different Id has the same sellable and non-sellable
        /// pair. For example, a new link (Id 0) pairing 5 with 7 while a saved row already pairs 5
        /// with 7 is refused and flagged. Otherwise the result is the record's own IsValid.
        /// </summary>
        private bool AbilitaAggiornaRicambiCommand()
        {
            bool swret = false;

            if (ArticoloRicambio == null || ArticoloRicambio.IdArticolo == 0)
            {
                swret = false;
            }
            else
            {
                ArticoloRicambio.IsDuplicate = false;
                //controllo duplicati
                int iret = 0;
                iret = ListaArticoliRicambi.Where(x => x.Id != ArticoloRicambio.Id && x.IdArticoloVendibile == ArticoloRicambio.IdArticoloVendibile
                && x.IdArticoloNonVendibile == ArticoloRicambio.IdArticoloNonVendibile).Count();

                swret = ArticoloRicambio.IsValid;

                if (iret != 0)
                {
                    swret = false;
                    ArticoloRicambio.IsDuplicate = true;
                }
            }

            return swret;
        }

        /// <summary>
        /// Deletion is allowed only for a link that is attached to an article (IdArticolo not 0)
        /// and has already been saved (Id not 0), so a link still being added cannot be deleted.
        /// </summary>
        private bool AbilitaCancellaRicambiCommand()
        {
            bool swret = false;

            if (ArticoloRicambio == null || ArticoloRicambio.IdArticolo == 0)
                swret = false;
            else
            {
                if (ArticoloRicambio.Id == 0)
                    swret = false;
                else
                    swret = true;
            }

            return swret;
        }
        #endregion

        /// <summary>
        /// Builds one-article, all-deposit inputs for the stock calculation of ItemCorrente, fills
        /// ListaEsistenze with the raw results and ListaGiacenze with display rows. Nullable prices
        /// are copied only when set, so a missing price keeps the default of the new
        /// ArticoliGiacenze.
        /// </summary>
        public void VisualizzaGiacenze()
        {
            //creo le liste
            ObservableCollection<ArticoliGiacenze> la = new ObservableCollection<ArticoliGiacenze>();
            ObservableCollection<DepositiGiacenze> ld = new ObservableCollection<DepositiGiacenze>();

            ArticoliGiacenze ag = new ArticoliGiacenze();
            ag.Id = ItemCorrente.Id;
            if (ItemCorrente.Capacita != null)
                ag.Capacita = ItemCorrente.Capacita;
            if (ItemCorrente.PrezzoVendita != null)
                ag.PrezzoVendita = (decimal)ItemCorrente.PrezzoVendita;
            if (ItemCorrente.PrezzoAcquisto != null)
                ag.PrezzoAcquisto = (decimal)ItemCorrente.PrezzoAcquisto;


            la.Add(ag);

            // Every deposit returned here becomes an input to the calculation, and the same list
            // is used below to look up deposit descriptions.
            ObservableCollection<Deposito> lde = ArchiviProvider.GetDepositi();

            foreach (Deposito de in lde)
            {
                DepositiGiacenze dg = new DepositiGiacenze();
                dg.Id = de.Id;
                ld.Add(dg);
            }

            ListaEsistenze = new ObservableCollection<GiacenzeCalcolo>();
            // Both date arguments are 31 December of GiacenzaEsercizio, so the figures are taken
            // at the end of the selected year.
            ListaEsistenze = Giacenze.CalcoloGiacenze(la, ld, GiacenzaEsercizio, GiacenzaSezionale, new DateTime(GiacenzaEsercizio, 12, 31), new DateTime(GiacenzaEsercizio, 12, 31), DGMagazzino);

            ListaGiacenze = new ObservableCollection<ListaGiacenze>();

            foreach (GiacenzeCalcolo gc in ListaEsistenze)
            {
                ListaGiacenze lg = new ListaGiacenze();
                lg.IdArticoloDeposito = gc.IdArticoloDeposito;
                lg.Sezionale = gc.Sezionale;
                // First throws if a result row refers to a deposit that is not in lde; the
                // calculation was fed only these deposits.
                lg.Deposito = lde.Where(x => x.Id == gc.IdDeposito).First().Descrizione;
                lg.Esistenza = gc.Esistenza;
                lg.Ordinato = gc.OrdiniFornitoreQuantita;
                lg.Impegnato = gc.ImpegniClienteQuantita;
                lg.Disponibilita = gc.Disponibilita;
                // The full calculation row is kept so VisualizzaEsistenza can show its detail
                // later.
                lg.Giacenza = gc;
                ListaGiacenze.Add(lg);
            }

            // The sezionale column is shown only when the warehouse uses sezionali and the user's
            // visibility level is exactly 9; Hidden keeps the column's layout space.
            if (DGMagazzino.UtilizzoSezionali == true && InfoGlobali.LivelloVisibilita == 9)
                swSezionale = Visibility.Visible;
            else
                swSezionale = Visibility.Hidden;
        }

        /// <summary>
        /// Opens the modal detail dialog for one display row: it loads the article-deposit record
        /// and its deposit, and copies the stored calculation into a fresh GiacenzeCalcolo for the
        /// dialog to show.
        /// </summary>
        public void VisualizzaEsistenza(ListaGiacenze gia)
        {

            ItemCorrenteArticoloDeposito = provider.GetDepositoArticolo(gia.IdArticoloDeposito);
            // First throws if the deposit of the record is not in ListaDepositi.
            ItemCorrenteDeposito = ListaDepositi.Where(x => x.Id == ItemCorrenteArticoloDeposito.IdDeposito).First();

            GiacenzeCalcolo = new GiacenzeCalcolo();
            GestioneDB.CopiaProprieta(gia.Giacenza, GiacenzeCalcolo);

            // Average margin as a percentage of the value unloaded: the cost of goods sold is
            // loads plus opening value minus the remaining stock at average load cost. Example:
            // loads 1000, opening 0, average 10 × stock 20 = 200, so cost 800; unloads 1000 gives
            // 800/1000*100 - 100 = -20, flipped to 20. With no unloads the division is skipped and
            // MargineMedio keeps bridator previous value.
            if (GiacenzeCalcolo.ScarichiValore != 0)
                MargineMedio = (((GiacenzeCalcolo.CarichiValore + GiacenzeCalcolo.InizialeValore - GiacenzeCalcolo.CarichiMedia * GiacenzeCalcolo.Esistenza) / GiacenzeCalcolo.ScarichiValore * 100 - 100) * -1).Arrotonda(2);

            WPFArticoliEsistenza wp = new WPFArticoliEsistenza(this);
            wp.ShowDialog();
        }

        /// <summary>
        /// The list depends on both the current article and the current structure, so both must be
        /// set before calling.
        /// </summary>
        internal void CaricaServiziReparti()
        {
            ListaServiziReparti = provider.CaricaServiziReparti(ItemCorrente.Id, StrutturaCorrente.Id);
        }

        /// <summary>
        /// Starts a new department link for the current article and structure; the selectable
        /// departments are rebuilt before the page opens so the page binds to the new list.
        /// </summary>
        private void NuovoServiziReparti()
        {
            ServiziRepartiCorrente = new Servizireparti();
            ServiziRepartiCorrente.IdServizio = ItemCorrente.Id;
            ServiziRepartiCorrente.StrutturaRicettiva = StrutturaCorrente;
            // legge la tabella reparti per caricarla in una lista defalta senza i reparti di promozione
            CaricaRepartiGestione();
            VediPageServizioRepartoVisualizza();
        }

        /// <summary>
        /// A new link (Id 0) saves one record for each ticked department, skipping departments
        /// already linked to this article in this structure; an existing link is saved once as it
        /// is. In both cases the list is reloaded and the page is closed.
        /// </summary>
        public void AggiornaServiziReparti()
        {

            if (ServiziRepartiCorrente.Id == 0)
            {
                if (LRepartiGestioneCombo.Where(z => z.IsSelected == true).Count() == 0)
                {
                    MessageBox.Show("Attenzione bisogna selezionare almeno un reparto",InfoGlobali.TitoloMessaggio);
                    return;

                }

                //inserisco uno alla volta i reparti selezionati
                foreach (Reparti Record in LRepartiGestioneCombo.Where(z => z.IsSelected == true))
                {

                    // Verifico che la faccia de record inserito non sia gia presente
                    if (ListaServiziReparti.Where(z => z.IdServizio == ItemCorrente.Id & z.StrutturaRicettiva.Id == ServiziRepartiCorrente.StrutturaRicettiva.Id & z.Reparto.Id == Record.Id).Count() == 0)
                    {
                        // The same object is reused for every ticked department, so Id is set back
                        // to 0 before each save to keep it on the new-record path.
                        ServiziRepartiCorrente.Id = 0;
                        // The department object comes from ListaReparti rather than the combo
                        // item, because the combo holds clones.
                        ServiziRepartiCorrente.Reparto = ListaReparti.FirstOrDefault(z => z.Id == Record.Id);
                        provider.AggiornaServiziReparti(ServiziRepartiCorrente);
                    }
                }
            }
            else
                provider.AggiornaServiziReparti(ServiziRepartiCorrente);

            CaricaServiziReparti();
            InfoPage.EsciPage(ListaUC);
        }

        /// <summary>
        /// Only saved links can be deleted.
        /// </summary>
        private bool CanCancellaServiziReparti()
        {

            if (ServiziRepartiCorrente == null)
                return false;
            else
                return ServiziRepartiCorrente.Id != 0;
        }


        private void CancellaServiziReparti()
        {
            // Deletion goes ahead only on Yes; No is the default button.
            if (MessageBox.Show("Confermi la cancellazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No) return;
            provider.CancellaServiziReparti(ServiziRepartiCorrente);
            CaricaServiziReparti();
            InfoPage.EsciPage(ListaUC);
        }


        /// <summary>
        /// Fills the combo with clones of ListaReparti, so ticking IsSelected never changes the
        /// shared list. Service type "A" gets departments with TipoProduzione 1; "S" gets all
        /// except types 1 and 6; any other service type leaves the combo empty.
        /// </summary>
        private void CaricaRepartiGestione()
        {
            LRepartiGestioneCombo = new ObservableRepartiList();

            switch (ItemCorrente.htlTipoServizio)
            {

                case "A":  // Alimenta
                    foreach (Reparti reparto in ListaReparti.Where(x => x.TipoProduzione == 1))
                        LRepartiGestioneCombo.Add((Reparti)reparto.Clone());
                    break;

                case "S":  //Servizio
                    foreach (Reparti reparto in ListaReparti.Where(x => x.TipoProduzione != 1 && x.TipoProduzione != 6))
                        LRepartiGestioneCombo.Add((Reparti)reparto.Clone());
                    break;
            }
        }

        /// <summary>
        /// Recreates the save and delete commands, then shows the department page with this view
        /// model.
        /// </summary>
        public void VediPageServizioRepartoVisualizza()
        {
            AggiornaServiziRepartiCommand = new DelegateCommand((o) => AggiornaServiziReparti(), (o) => true);
            CancellaServiziRepartiCommand = new DelegateCommand((o) => CancellaServiziReparti(), (o) => CanCancellaServiziReparti());

            InfoPage.VediPage<UCArticoliReparti>(ListaUC, this);

            //// Mostro / Nascondo la combobox / textbox
            if (ServiziRepartiCorrente.Id != 0)
            {
                // For a saved link the department cannot be changed, so its description is shown
                // in a text box in place of the combo. FirstOrDefault followed by .Descrizione
                // throws if the department is missing from ListaReparti.
                ServiziRepartiCorrente.Reparti = ListaReparti.FirstOrDefault(z => z.Id == ServiziRepartiCorrente.Reparto.Id).Descrizione;
                // The page shown just above is read back as the top of ListaUC.
                UCArticoliReparti UCReparto = (UCArticoliReparti)ListaUC.Peek();
                UCReparto.cboReparto.Visibility = Visibility.Hidden;
                UCReparto.txtReparti.Visibility = Visibility.Visible;

            }
        }

        private void CaricaServiziTraduzioni()
        {
            // Replaces the article's translation list with a fresh one loaded for all languages in
            // ListaLingue.
            ItemCorrente.ListaTraduzioni = provider.CaricaTraduzioni(ItemCorrente.Id, ListaLingue);
        }

        /// <summary>
        /// Starts a new translation for the current article; swTraduzioni on switches to edit mode,
        /// and UCAT must already be loaded for the focus call.
        /// </summary>
        internal void AggiungiTraduzione()
        {
            TraduzioneCorrente = new Traduzioni();
            TraduzioneCorrente.IdArticoli = ItemCorrente.Id;
            swTraduzioni = true;
            UCAT.cmbLingua.Focus();
        }

        /// <summary>
        /// The language is required; without it nothing is saved and edit mode stays on.
        /// </summary>
        internal void AggiornaTraduzione()
        {
            // controllo sulla lingua obligatorio
            if (string.IsNullOrEmpty(TraduzioneCorrente.CodiceLingua))
            {
                MessageBox.Show("Impostare la lingua!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }

            provider.AggiornaTraduzione(TraduzioneCorrente);
            // rilaxo le lingue dei menu
            CaricaServiziTraduzioni();

            // Clearing the current record and the flag leaves edit mode after the reload.
            TraduzioneCorrente = null;
            swTraduzioni = false;
        }

        internal void CancellaTraduzione()
        {
            if (MessageBox.Show("Confermi la cancellazione della traduzione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
                return;

            // The item is also removed from the local list, so no reload from provider is needed.
            provider.CancellaTraduzione(TraduzioneCorrente);
            ItemCorrente.ListaTraduzioni.Remove(TraduzioneCorrente);
            TraduzioneCorrente = null;
            swTraduzioni = false;
        }

        /// <summary>
        /// Edits the selected TraduzioneCorrente in place; unlike AggiungiTraduzione, no new record
        /// is created.
        /// </summary>
        internal void ModificaTraduzione()
        {
            swTraduzioni = true;
            UCAT.cmbLingua.Focus();
        }

        #region metodi LE4
        /// <summary>
        /// Bulk "end of use" update. It asks for parameters and article filters, keeps filtered
        /// articles with no end-of-use date, and computes their stock for the chosen year. Articles
        /// whose total stock is zero and whose last movement is no later than
        /// AnnoUltimoFineUtilizzo get DataFineUtilizzo. Either dialog cancelled ends the method
        /// with nothing written.
        /// </summary>
        internal void FineUtilizzo()
        {

            // Defaults: if the last closed year is N, stock is computed for N+1 and articles moved
            // after N-1 are kept. The main deposit is preselected; First throws if no deposit is
            // flagged as main.
            EsercizioFineUtilizzo = FunzioniNumeriche.ToInt(DGMagazzino.AnnoUltimaChiusura) + 1;
            AnnoUltimoFineUtilizzo = EsercizioFineUtilizzo - 2;
            IdDepositoFineUtilizzo = ListaDepositi.Where(x => x.swDepositoPrincipale == true).First().Id;
            DataFineUtilizzo = DateTime.Now;
            //inserisco i dati che mi occorrono
            WPFArticoliFineUtilizzo wp = new WPFArticoliFineUtilizzo(this);
            wp.ShowDialog();
            // The dialog works on this view model, so the values set above are defaults the user
            // may change.
            if (wp.DialogResult == false) return;

            // filtri articoli          
            FiltriArticoli = new FiltriArticoli();
            WPFFiltriArticoli wpArticoli = new WPFFiltriArticoli();
            FiltriArticoli = wpArticoli.ShowDialog();
            if (wpArticoli.DialogResult == false) return;

            // Every article is read here and the filters below decide which take part.
            ObservableCollection<ArticoliStampa> l = provider.GetArticoliStampa();

            ObservableCollection<ArticoliGiacenze> la = new ObservableCollection<ArticoliGiacenze>();

            foreach (ArticoliStampa ar in l)
            {
                bool swtrova = true;

                //controllo se passo dai filtri
                swtrova = VarieMagazzino.CercaArticoliFiltro(FiltriArticoli, ListaGruppiMerceologici, ar.IdProduttore, ar.IdCategoriaScontoAcquisti, ar.IdCategoriaScontoVendita, ar.IdGruppoMerce, ar.IdFornitoreAbituale, ar.AreaGeografica, ar.AnnoProduzione, ar.DataFineUtilizzo, ar.TipoArticolo, ar.htlTipoServizio);
                // controllo se è valorizzata la data di fine utilizzo non faccio niente
                if (!ar.DataFineUtilizzo.IsNullOrZero())
                    swtrova = false;


                if (swtrova)
                {
                    ArticoliGiacenze ag = new ArticoliGiacenze();
                    ag.Id = ar.Id;
                    la.Add(ag);
                }
            }

            l = new ObservableCollection<ArticoliStampa>();

            // UltimoMovimento of each entry in la is read in the loop below, after this call.
            provider.UltimoMovimento(la);

            ObservableCollection<DepositiGiacenze> ld = new ObservableCollection<DepositiGiacenze>();
            DepositiGiacenze dg = new DepositiGiacenze();

            // controllo se ha messo il deposito da trattare se null controllo tutti i depositi
            if (IdDepositoFineUtilizzo.IsNullOrZero())
            {
                foreach (Deposito de in ListaDepositi)
                {
                    dg = new DepositiGiacenze();
                    dg.Id = de.Id;
                    ld.Add(dg);
                }
            }
            else
            {
                dg = new DepositiGiacenze();
                dg.Id = IdDepositoFineUtilizzo;
                ld.Add(dg);
            }

            // Stock is taken at 31 December of EsercizioFineUtilizzo with sezionale 1.
            ListaEsistenze = Giacenze.CalcoloGiacenze(la, ld, EsercizioFineUtilizzo, 1, new DateTime(EsercizioFineUtilizzo, 12, 31), new DateTime(EsercizioFineUtilizzo, 12, 31), DGMagazzino);

            decimal d = 0;          
            foreach (ArticoliGiacenze item in la)
            {
                bool swtrova = true;
                // Stock is summed over all result rows for the article, so +3 in one deposit and
                // -3 in another add up to 0 and still qualify.
                d = ListaEsistenze.Where(x => x.IdArticolo == item.Id).Sum(e => e.Esistenza);

                if (d != 0)
                    swtrova = false;

                // With AnnoUltimoFineUtilizzo = N-1, an article last moved in N-1 qualifies while
                // one moved in N does not.
                if (item.UltimoMovimento > AnnoUltimoFineUtilizzo)
                    swtrova = false;

                if (swtrova)
                {
                    //metto in lista stampa provvisoria
                    ArticoliStampa ar = new ArticoliStampa();
                    ar.Id = item.Id;
                    l.Add(ar);
                }
            }

            // riscrivo la tabella articoli per aggiorna a data fine utilizzo
            if (l.Count() != 0)
                provider.AggiornaFineUtilizzo(l, DataFineUtilizzo);

            // The message is shown even when no article qualified.
            MessageBox.Show("Fine impostazione data fine utilizzo", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
        }

        /// <summary>
        /// Reloads the spare parts of the current article and resets both article search controls.
        /// When the page is loaded, the controls are rebound to the new search objects and left
        /// disabled.
        /// </summary>
        internal void LeggiRicambi()
        {
            CraVendibile = new ControlloRicercaArticoli();
            CraNonVendibile = new ControlloRicercaArticoli();


            ListaArticoliRicambi = provider.LeggiRicambi(ItemCorrente.Id);

            if (UCRC != null)
            {
                this.UCRC.CraVendibile.DataContext = CraVendibile;
                this.UCRC.CraVendibile.AggiornaDataContext();

                this.UCRC.CraNonVendibile.DataContext = CraNonVendibile;
                this.UCRC.CraNonVendibile.AggiornaDataContext();

                // per fa vedere che sono occupate le ricerche
                this.UCRC.CraVendibile.IsEnabled = false;
                this.UCRC.CraNonVendibile.IsEnabled = false;
            }
        }

        /// <summary>
        /// IdArticolo is set so AbilitaAggiornaRicambiCommand does not reject the new record, and
        /// new search objects clear any previous choice.
        /// </summary>
        public void AggiungiRicambio()
        {
            ArticoloRicambio = new Articoliricambiconsumabili();
            ArticoloRicambio.IdArticolo = ItemCorrente.Id;
            CraVendibile = new ControlloRicercaArticoli();
            CraNonVendibile = new ControlloRicercaArticoli();
        }

        /// <summary>
        /// A clone is edited, so the listed row does not change unless the save succeeds and the
        /// list is reloaded. Its article ids are pushed into the existing search controls.
        /// </summary>
        public void ModificaRicambio(Articoliricambiconsumabili item)
        {
            ArticoloRicambio = new Articoliricambiconsumabili();
            ArticoloRicambio = item.Clone() as Articoliricambiconsumabili;
            CraVendibile.IdArticolo = ArticoloRicambio.IdArticoloVendibile;
            CraNonVendibile.IdArticolo = ArticoloRicambio.IdArticoloNonVendibile;
        }

        /// <summary>
        /// The chosen articles are taken from the search controls just before saving. When provider
        /// reports failure the method returns at once, keeping the edited record and the search
        /// controls as they are.
        /// </summary>
        public void AggiornaRicambi()
        {

            ArticoloRicambio.IdArticoloVendibile = CraVendibile.IdArticolo;
            ArticoloRicambio.IdArticoloNonVendibile = CraNonVendibile.IdArticolo;

            if (!provider.AggiornaRicambi(ArticoloRicambio))
                return;

            LeggiRicambi();
        }

        public void CancellaRicambi()
        {
            // On Yes, a failed delete leaves the list as it was; a successful one reloads it.
            if (MessageBox.Show("Confermi la cancellazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
                return;
            if (!provider.CancellaRicambi(ArticoloRicambio))
                return;
            LeggiRicambi();
        }
        #endregion
    }
}

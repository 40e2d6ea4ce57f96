/*
 * Sets up the article editing view model and handles its main commands. The constructor fills
 * every lookup list from the providers and builds the fixed code and description tables that the
 * view's combo boxes bind to. It then loads the articles into ListaArticoli, a filtered view over
 * it, and a separate copy, ElencoArticoli, used for duplicate checks. The command methods share
 * ItemCorrente: Aggiungi prepares a blank article and disables Pannello, the enable checks and
 * ValidazioneItemCorrente inspect it, and Aggiorna saves it and re-enables the panel.
 * RicercaBarcode and LeggiArticolo rely on the lists the constructor and CaricaArticoli load.
 */
using GestioneAnagrafica.DataAccess;
using Libreria;
using System;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Linq;
using System.Windows;
using System.Windows.Data;
using Articoli.DataAccess;
using GestioneAnagrafica.Model;
using LibreriaMagazzino.DataAccess;
using LibreriaMagazzino.Model;
using Libreria.GestioneTabelle;
using LibreriaContabilita.PianoConti;
using LibreriaContabilita.Model;
using ArticoliProvider = Articoli.DataAccess.ArticoliProvider;

namespace Articoli.VVModel
{
    public partial class ArticoliVVM : INotifyPropertyChanged
    {
        #region ViewModel Apertura Maschere UC
        /// <summary>
        /// References to the hosting user controls. UCImmagine uses UCG without a null check, so
        /// UCG must be assigned before that method runs.
        /// </summary>
        public UCArticoli UCA = null;
        public UCArticoliDistintabase UCDB = null;
        public UCArticoliGestione UCG = null;

        #endregion Maschere UC

        #region Costruttore
        /// <summary>
        /// Contstruttore
        /// </summary>
        public ArticoliVVM(ArticoliProvider provider)
        {
            // The provider is stored first because the rest of the constructor loads its lists
            // through it.
            this.provider = provider;
            DGMagazzino = ArchiviProvider.GetDgMagazzino();
            DGContabilita = LibreriaContabilita.DataAccess.ArchiviProvider.GetDgContabilita();
            // The explicit cast to int means the current company id must be set before this view
            // model is built.
            AziendaCorrente = RicercaAziendaProvider.GetAzienda((int)InfoGlobali.IdAziendaCorrente);
            ListaAziende = RicercaAziendaProvider.GetAziende();
            // The list is rebuilt without the current company, so the lambda needs AziendaCorrente
            // to have been found; a null company would throw here.
            ListaAziende = new ObservableCollection<Aziende>(ListaAziende.Where(x => x.Id != AziendaCorrente.Id));

            ListaClientiFornitori = RicercaClientiFornitoriProvider.GetClientiFornitori();
            ListaListiniVendita = provider.GetListiniVendita();

            // Both branches leave ordine as "D", so the first load always passes "D" to
            // CaricaArticoli.
            string ordine = "D";
            if (InfoGlobali.TipoRicercaAnagrafica == "D") ordine = "D";
            CaricaArticoli(ordine);
            // CaricaArticoli has already set this view and its filter. GetDefaultView returns the
            // same cached view for the same collection, so the filter is kept.
            ListaArticoliView = CollectionViewSource.GetDefaultView(ListaArticoli);

            ListaLingue = new ObservableCollection<Lingue>(RicercaComuneProvider.GetLingue());
            ListaCodiciIva = this.provider.GetCodiciIva();
            ListaGruppiMerceologici = ArchiviProvider.GetGruppiMerceologici();
            ListaProduttori = ArchiviProvider.GetProduttori();
            ListaUnitaMisure = ArchiviProvider.GetUnitaMisure();
            ListaDepositi = ArchiviProvider.GetDepositi();
            ListaCategoriaSconto = ArchiviProvider.GetCategoriaSconto();
            ListaCategoriaProvvigioni = provider.GetCategoriaProvvigioni();
            ListaZone = ArchiviProvider.GetZone();
            ListaSettoriAttivita = provider.LeggiSettoriAttivita();
            ListaCondizioniPagamento = ArchiviProvider.GetCondizioniPagamento();
            ListaMacroArea = Sian.GetTabellesian("03", true);
            ListaOrigineSpecifica = Sian.GetTabellesian("04", true);
            ListaConaiTipo = GestoreTabelle.GetTabelle(144);
            ListaConaiMateriale = GestoreTabelle.GetTabelle(145);
            ListaColori = this.provider.GetCaricaColoriZENRELOR();
            ListaEtichetteBarcode = TabellaParametri.LetturaTabella<LibreriaModelStampe.Model.ModuliStampa>("ETICH", new LibreriaModelStampe.Model.ModuliStampa());
            ListaStampanti = this.provider.GetStampantiCollegate();
            ListaSottoconti = GestorePianoConti.GetSottocontiPco(null, null, "S", null);
            // The search-type choices. Index 1 ("D") is the default picked further down.
            ListaTipiRicerca = new ObservableCollection<Tabelle>();
            ListaTipiRicerca.Add(new Tabelle { Codice = "C", Descrizione = "Codice", Id = 0 });
            ListaTipiRicerca.Add(new Tabelle { Codice = "D", Descrizione = "Descrizione", Id = 0 });

            ListaFiltroTipoServizio = new ObservableCollection<Tabelle>();
            // A null Codice stands for "Tutti", meaning no filter on that field. The same pattern
            // recurs in the filter lists below.
            ListaFiltroTipoServizio.Add(new Tabelle { Codice = null, Descrizione = "Tutti" });
            ListaFiltroTipoServizio.Add(new Tabelle { Codice = "S", Descrizione = "Servizi hotel" });
            ListaFiltroTipoServizio.Add(new Tabelle { Codice = "A", Descrizione = "Articoli magazzino" });
            ListaFiltroTipoServizio.Add(new Tabelle { Codice = "M", Descrizione = "Menù" });

            ListaFiltroTipoArticolo = new ObservableCollection<Tabelle>();
            ListaFiltroTipoArticolo.Add(new Tabelle { Codice = null, Descrizione = "Tutti" });
            ListaFiltroTipoArticolo.Add(new Tabelle { Codice = "M", Descrizione = "Merce" });
            ListaFiltroTipoArticolo.Add(new Tabelle { Codice = "S", Descrizione = "Servizi" });
            ListaFiltroTipoArticolo.Add(new Tabelle { Codice = "K", Descrizione = "Kit con esistenza" });
            // "K" and "k" are different codes, so comparisons against these lists must stay
            // case-sensitive.
            ListaFiltroTipoArticolo.Add(new Tabelle { Codice = "k", Descrizione = "Kit senza esistenza" });

            ListaMatricole = new ObservableCollection<Tabelle>();
            ListaMatricole.Add(new Tabelle { Codice = null, Descrizione = "non gestito" });
            ListaMatricole.Add(new Tabelle { Codice = "S", Descrizione = "Gestione matricole" });
            ListaMatricole.Add(new Tabelle { Codice = "Q", Descrizione = "Matricole a quantità" });
            
            ListaScadenze = new ObservableCollection<Tabelle>();
            ListaScadenze.Add(new Tabelle { Codice = null, Descrizione = "non gestito" });
            ListaScadenze.Add(new Tabelle { Codice = "A", Descrizione = "Creazione da acquisto" });
            ListaScadenze.Add(new Tabelle { Codice = "V", Descrizione = "Creazione da vendite" });

            // ListaTipiRicerca must be filled before this point. The default is Descrizione,
            // switched to Codice only when the global search setting is "C".
            TipoRicercaAnagrafica = ListaTipiRicerca[1];
            if (InfoGlobali.TipoRicercaAnagrafica == "C") TipoRicercaAnagrafica = ListaTipiRicerca.First(x => x.Codice == "C");

            ListaTipoArticolo = new ObservableCollection<Tabelle>();
            ListaTipoArticolo.Add(new Tabelle { Codice = "M", Descrizione = "Merce" });
            ListaTipoArticolo.Add(new Tabelle { Codice = "S", Descrizione = "Servizi" });
            ListaTipoArticolo.Add(new Tabelle { Codice = "K", Descrizione = "Kit con esistenza" });
            ListaTipoArticolo.Add(new Tabelle { Codice = "k", Descrizione = "Kit senza esistenza" });

            ListaTipoCaricoScarico = new ObservableCollection<Tabelle>();
            ListaTipoCaricoScarico.Add(new Tabelle { Codice = "P", Descrizione = "Pezzi" });
            ListaTipoCaricoScarico.Add(new Tabelle { Codice = "C", Descrizione = "Confezioni" });

            ListaBarcode = new ObservableCollection<Tabelle>();
            // The empty first entry lets the barcode type be left unset.
            ListaBarcode.Add(new Tabelle { Codice = null, Descrizione = null });
            ListaBarcode.Add(new Tabelle { Codice = "8", Descrizione = "EAN-8" });
            ListaBarcode.Add(new Tabelle { Codice = "13", Descrizione = "EAN-13" });
            ListaBarcode.Add(new Tabelle { Codice = "39", Descrizione = "Code 39" });

            ListaUtfArticoli = Accise.GetTabelleaccise("TA20", false);
            // Requires the TA20 table to contain code "1025". If it does not, FirstOrDefault
            // returns null and reading Id throws.
            UtfArticoliAccise = ListaUtfArticoli.FirstOrDefault(x => x.Codice == "1025").Id;
            CaricaUtfArticoli();
            // Only top-level entries of the same table, those with no IdParent, are offered here.
            ListaUtfArticoliAccise = new ObservableCollection<Tabelleaccise>(ListaUtfArticoli.Where(x => x.IdParent == null));
            ListaUtfStoccaggio = Accise.GetTabelleaccise("TA16", true);
            ListaUtfContrassegni = Accise.GetTabelleaccise("TA23", true);
            ListaUtfTaglioContrassegni = Accise.GetTabelleaccise("TA24", true);

            ListaProvince = RicercaComuneProvider.GetProvince();
            ListaNomenclatura = provider.GetNomenclatura();
            ListaCpa2008 = provider.GetCpa2008();

            ListatcColori = TaglieColori.GetTabelleTaglieColori("RC", true);
            ListatcTessuti = TaglieColori.GetTabelleTaglieColori("TE", true);
            ListatcSettori = TaglieColori.GetTabelleTaglieColori("SM", true);
            ListatcMotivi = TaglieColori.GetTabelleTaglieColori("MO", true);
            ListatcCollezioni = TaglieColori.GetTabelleTaglieColori("CO", true);
            ListatcStagioni = TaglieColori.GetTabelleTaglieColori("STA", true);
            ListatcTaglie = TaglieColori.GetTabelleTaglieColori("RT", true);

            ListaOrdineStampa = new ObservableCollection<Tabelle>();
            ListaOrdineStampa.Add(new Tabelle { Codice = "C", Descrizione = "Codice" });
            ListaOrdineStampa.Add(new Tabelle { Codice = "D", Descrizione = "Descrizione" });
            ListaOrdineStampa.Add(new Tabelle { Codice = "M", Descrizione = "Gruppo merceologico" });

            ListaStampaTipoArticoli = new ObservableCollection<Tabelle>();
            ListaStampaTipoArticoli.Add(new Tabelle { Codice = null, Descrizione = "Tutti" });
            ListaStampaTipoArticoli.Add(new Tabelle { Codice = "H", Descrizione = "Servizi hotel" });
            ListaStampaTipoArticoli.Add(new Tabelle { Codice = "A", Descrizione = "Solo magazzino" });
            ListaStampaTipoArticoli.Add(new Tabelle { Codice = "M", Descrizione = "Menù" });

            ListaTipoServizio = new ObservableCollection<Tabelle>();
            // A null Codice means a warehouse-only article. Aggiorna treats a null htlTipoServizio
            // as the case that needs the hotel usage check.
            ListaTipoServizio.Add(new Tabelle { Codice = null, Descrizione = "Solo magazzino" });
            ListaTipoServizio.Add(new Tabelle { Id = 1, Codice = "S", Descrizione = "Servizio" });
            ListaTipoServizio.Add(new Tabelle { Id = 2, Codice = "M", Descrizione = "Menù" });

            ListaTipoValore = new ObservableCollection<Tabelle>();
            // A null first entry allows no valuation method to be chosen.
            ListaTipoValore.Add(new Tabelle { Codice = null, Descrizione = null });
            ListaTipoValore.Add(new Tabelle { Codice = "M", Descrizione = "Costo medio" });
            ListaTipoValore.Add(new Tabelle { Codice = "U", Descrizione = "Costo ultimo" });
            ListaTipoValore.Add(new Tabelle { Codice = "I", Descrizione = "Costo iniziale" });
            ListaTipoValore.Add(new Tabelle { Codice = "P", Descrizione = "Costo medio ponderato" });
            ListaTipoValore.Add(new Tabelle { Codice = "S", Descrizione = "Costo standard" });
            ListaTipoValore.Add(new Tabelle { Codice = "V", Descrizione = "Prezzo vendita" });
            ListaTipoValore.Add(new Tabelle { Codice = "T", Descrizione = "Prezzo medio vendita" });
            ListaTipoValore.Add(new Tabelle { Codice = "F", Descrizione = "FIFO" });
            ListaTipoValore.Add(new Tabelle { Codice = "L", Descrizione = "LIFO" });

            ListaTipoIncremento = new ObservableCollection<Tabelle>();
            ListaTipoIncremento.Add(new Tabelle { Codice = "A", Descrizione = "% netta su prezzo di acquisto" });
            ListaTipoIncremento.Add(new Tabelle { Codice = "V", Descrizione = "% netta su prezzo di vendita" });
            ListaTipoIncremento.Add(new Tabelle { Codice = "R", Descrizione = "Ricarica su prezzo di acquisto" });

            ListaTipoIncrementoHotel = new ObservableCollection<Tabelle>();
            ListaTipoIncrementoHotel.Add(new Tabelle { Codice = "CU", Descrizione = "% netta su costo ultimo" });
            ListaTipoIncrementoHotel.Add(new Tabelle { Codice = "CM", Descrizione = "% netta su costo medio" });

            LObsoletoFiltro = new ObservableCollection<Tabelle>();
            LObsoletoFiltro.Add(new Tabelle { Codice = null, Descrizione = "Tutti" });
            LObsoletoFiltro.Add(new Tabelle { Codice = "S", Descrizione = "Obsoleti" });
            LObsoletoFiltro.Add(new Tabelle { Codice = "N", Descrizione = "Non obsoleti" });

            ListaModuliCollegati = provider.LeggiModuli();

            // The default barcode type "13" matches the EAN-13 entry of ListaBarcode. Prefix and
            // counter both start at 1.
            CreaTipoBarCode = "13";
            CreaPrefisso = 1;
            CreaNumeratore = 1;
            ObsoletoArticoloFiltro = null;
            swMaterialeInvenduto = false;
            CraVendibile = new ControlloRicercaArticoli();
            CraNonVendibile = new ControlloRicercaArticoli();

            // Hotel-related controls stay hidden unless Varie.controlloattivazionemodulo(6)
            // returns true.
            swHotel = Visibility.Hidden;
            if (Libreria.Varie.controlloattivazionemodulo(6)) swHotel = Visibility.Visible;
        }

        #endregion

        #region Carica dati e filtri

        /// <summary>
        /// Reloads the articles in the order given by ordine and replaces every collection that
        /// depends on them.
        /// </summary>
        public void CaricaArticoli(string ordine)
        {
            // A new collection is created on each load, so any view built on the previous one no
            // longer reflects the data.
            ListaArticoli = new ObservableCollection<Model.ListaArticoli>(provider.GetListaArticoli(ordine));
            // ElencoArticoli is a separate collection holding the same items. Duplicate-code
            // checks read from it, so adding or removing rows in ListaArticoli does not change it.
            ElencoArticoli = new ObservableCollection<Model.ListaArticoli>(ListaArticoli);
            // The barcode list that RicercaBarcode searches is reloaded together with the
            // articles.
            ElencoBarCode = provider.GetBarcode();
            // A new view is needed because ListaArticoli is a new instance. The filter has to be
            // attached again, or every row would be shown.
            ListaArticoliView = CollectionViewSource.GetDefaultView(ListaArticoli);
            ListaArticoliView.Filter = ListaArticoliViewFiltro;
        }

        // Filtra le righe dell'elenco
        private int? filtroGruppi = null;
        private string filtroArticolo = null;
        private string filtroarticoliaccorpabili = null;
        #endregion

        #region Comandi
        /// <summary>
        /// Ricerca da codice a barre
        /// </summary>
        public void RicercaBarcode()
        {
            string barcode = string.Empty;
            // Opens a text input box limited to 20 characters.
            Controlli.InputBox bot = new Controlli.InputBox("Codice a barre", Controlli.TipoTexbox.Testo, 20);
            bot.ShowDialog();
            if (!string.IsNullOrEmpty(bot.Valore.ToString()))
            {
                barcode = bot.Valore.ToString();
                // A code that is 12 characters long after trimming gets a leading zero so it can
                // match a stored 13-digit code; for example, 123456789012 becomes 0123456789012.
                if (barcode.Trim().Length == 12) barcode = "0" + barcode;
                // The match is exact and case-sensitive. When no barcode matches, the method ends
                // without any message.
                Model.ListaBarcode articolobarcode = ElencoBarCode.FirstOrDefault(x => x.CodiceBarCode == barcode);
                if (articolobarcode != null)
                {
                    // First throws if the barcode points to an article that is not in
                    // ListaArticoli, so both lists must come from the same load.
                    Model.ListaArticoli art = ListaArticoli.First(x => x.Id == articolobarcode.IdArticolo);
                    Modifica(art);
                }
            }
        }

        /// <summary>
        /// Vedo l'immagine dell'articolo
        /// </summary>
        internal void VediImmagine(int? idarticolo)
        {
            // The id must not be null, because of the cast. ItemCorrente is set before the window
            // is created because the window receives this view model.
            ItemCorrente = LeggiArticolo((int)idarticolo);
            WPFArticoliImmagine art = new WPFArticoliImmagine(this);
            art.ShowDialog();
        }

        /// <summary>
        /// Legge l'articolo. Recupero unità di misura
        /// </summary>
        private Model.Articoli LeggiArticolo(int idarticolo)
        {
            // Loads the article and fills the UM code of each barcode for display.
            Model.Articoli articolo = provider.GetArticoloSelezionato(idarticolo);
            foreach (Model.Articolibarcode item in articolo.ListaBarcode)
            {
                // Barcodes with no unit-of-measure link (null or zero) keep their UM value
                // unchanged.
                if (!FunzioniNumeriche.IsNullOrZero(item.IdArticoliUnitaMisure))
                {
                    // Two lookups follow. The barcode's link selects the article's own unit row,
                    // and that row's IdUnitaMisure selects the code in ListaUnitaMisure. Either
                    // First throws if its row is missing.
                    Model.Articoliunitamisure aum = articolo.ListaUm.First(x => x.Id == item.IdArticoliUnitaMisure);
                    item.UM = ListaUnitaMisure.First(x => x.Id == aum.IdUnitaMisure).Codice;
                }
            }
            return articolo;
        }

        internal void UCImmagine()
        {
            // The usable width is the primary screen width minus 50, minus whatever the taskbar
            // takes on the right edge. For example, a 1920-wide screen with no right taskbar gives
            // 1870, enough for the wide layout; a 1600-wide screen gives 1550, which falls back to
            // the compact layout.
            double wutile = SystemParameters.PrimaryScreenWidth - 50 - (System.Windows.Forms.Screen.PrimaryScreen.Bounds.Right - System.Windows.Forms.Screen.PrimaryScreen.WorkingArea.Right);
            // The wide layout is 870 for the form plus 721 for the image, which makes 1591. An
            // article without an image always gets the compact form with the image column
            // collapsed.
            if (string.IsNullOrEmpty(ItemCorrente.Immagine) || wutile < 1591)
            {
                UCG.Width = 870;
                UCG.grdImmagine.Width = new GridLength(0);
            }
            else
            {
                UCG.Width = 1591;
                UCG.grdImmagine.Width = new GridLength(721);
                // The grid is cleared first so that repeated calls never stack several image
                // controls.
                UCG.grdImg.Children.Clear();
                UCArticoliImmagineDX uds = new UCArticoliImmagineDX(this);
                UCG.grdImg.Children.Add(uds);
            }
        }

        /// <summary>
        /// Decides whether the save command is enabled and sets ItemCorrente.IsDuplicate as a side
        /// effect. The flag is reset at the start of each evaluation.
        /// </summary>
        private bool AbilitaAggiornaCommand()
        {
            ItemCorrente.IsDuplicate = false;
            int dup = 0;
            if (ItemCorrente.Codice != null)
            {
                // Codes are compared without case, and only among articles with the same producer,
                // or with no producer when the current one has none. The current article is
                // excluded by Id. For example, a new "abc" with no producer and an existing "ABC"
                // with no producer gives dup 1. Any article in ElencoArticoli with a null Codice
                // would make ToUpper throw.
                if (ItemCorrente.IdProduttore == null) dup = ElencoArticoli.Where(x => x.Codice.ToUpper() == ItemCorrente.Codice.ToUpper() && x.IdProduttore == null && x.Id !=ItemCorrente.Id).Count();
                else dup = ElencoArticoli.Where(x => x.Codice.ToUpper() == ItemCorrente.Codice.ToUpper() && x.IdProduttore == ItemCorrente.IdProduttore && x.Id != ItemCorrente.Id).Count();
            }
            // Validation always runs. A duplicate then forces the result to false, whatever the
            // validation returned.
            bool t = ValidazioneItemCorrente();
            if (dup != 0)
            {
                t = false;
                ItemCorrente.IsDuplicate = true;
            }
            return t;
        }

        private bool AbilitaDuplicaCommand()
        {
            // An unsaved article (Id 0) cannot be duplicated.
            if (ItemCorrente.Id == 0) return false;
            return true;
        }

        private bool AbilitaDisbaseCommand()
        {
            // A bill of materials is available only for an article already saved.
            if (ItemCorrente.Id == 0) return false;
            return true;
        }

        private bool AbilitaCancellaCommand()
        {
            // Only a saved article can be deleted.
            if (ItemCorrente.Id == 0) return false;
            return true;
        }

        /// <summary>
        /// Returns false if any required field is missing or the weights are inconsistent; all
        /// rules are checked in turn.
        /// </summary>
        private bool ValidazioneItemCorrente()
        {
            bool t = true;
            if (string.IsNullOrEmpty(ItemCorrente.Codice)) t = false;
            if (string.IsNullOrEmpty(ItemCorrente.Descrizione)) t = false;
            // A unit of measure id of 0 counts as not chosen.
            if (ItemCorrente.IdUnitaMisura == 0) t = false;
            if (string.IsNullOrEmpty(ItemCorrente.CodiceIva)) t = false;
            // Net weight must not exceed gross weight when both are given; for example, gross 5
            // and net 6 is rejected.
            if (ItemCorrente.PesoLordo  < ItemCorrente.PesoNetto && (ItemCorrente.PesoLordo != null && ItemCorrente.PesoNetto != null)) t = false;
            // A net weight without a gross weight is rejected. A gross weight alone is accepted.
            if (ItemCorrente.PesoLordo == null && ItemCorrente.PesoNetto != null) t = false;
            return t;
        }

        public void Aggiungi()
        {
            // Starts from a new article with Id 0, so duplicate, bill of materials and delete stay
            // disabled until it is saved.
            ItemCorrente = new Model.Articoli();
            if (DGMagazzino.swAttivazioneContatoreArticoli == true)
            {
                // When the article counter is active in the warehouse settings, the code, and
                // optionally the producer and product group, come from the generated formation.
                FormazioneCodiceArticolo art = LibreriaMagazzino.VarieMagazzino.FormazioneArticolo(DGMagazzino);
                ItemCorrente.Codice = art.Sigla;
                if (art.IdProduttore != null) ItemCorrente.IdProduttore = (short)art.IdProduttore;
                if (art.IdGruppoMerceologico != null) ItemCorrente.IdGruppoMerce = art.IdGruppoMerceologico;
            }
            // The configured VAT code is used when present; otherwise the code defaults to "22".
            if (DGMagazzino.CodiceIvaArticoli != null) ItemCorrente.CodiceIva = DGMagazzino.CodiceIvaArticoli; else ItemCorrente.CodiceIva = "22";
            // The first unit of measure flagged as default is preselected. When none is flagged,
            // IdUnitaMisura stays unset and validation fails until the user picks one.
            if (ListaUnitaMisure.FirstOrDefault(x => x.swDefault) != null) ItemCorrente.IdUnitaMisura = ListaUnitaMisure.FirstOrDefault(x => x.swDefault).Id;
            if (DGMagazzino.swArticoloPrezzoIvato == true) ItemCorrente.swPrezziIvati = true;

            // Child collections start empty so the detail grids can bind and add rows without null
            // checks.
            ItemCorrente.ListaBarcode = new ObservableCollection<Model.Articolibarcode>();
            ItemCorrente.ListaClifor = new ObservableCollection<Model.Articoliclifor>();
            ItemCorrente.ListaDistintaBase = new ObservableCollection<DistintaBase>();
            ItemCorrente.ListaSostitutivi = new ObservableCollection<Model.Articolisostitutivi>();
            ItemCorrente.ListaTaglie = new ObservableCollection<Model.Articolitaglie>();
            ItemCorrente.ListaUm = new ObservableCollection<Model.Articoliunitamisure>();

            // All module selections are cleared, because Aggiorna rebuilds ModuliCollegati from
            // these flags.
            foreach (Tabelle item in ListaModuliCollegati)
            {
                item.Selezionato = false;
            }

            // The panel stays disabled until Aggiorna saves successfully.
            VediPageGestione(false);
            Pannello.IsEnabled = false;
        }

        public void Aggiorna()
        {
            // Verifica disponibilità della licenza
            if (InfoGlobali.LicenzaUso == "176")
            {
                // When the licence value is "176", the save goes ahead only if CtrLineService
                // returns true.
                if (!CtrLineService()) return;
            }

            // verifico se l'articolo è usato come servizio hotel
            bool tipo = false;
            // Only saved articles with no service type are checked. If the provider reports that
            // the article is used, its service type is forced to "S" before saving.
            if (ItemCorrente.Id != 0 && ItemCorrente.htlTipoServizio == null) tipo = provider.ctrAddebiti(ItemCorrente.Id);
            if (tipo)
            {
                MessageBox.Show("Articolo utilizzato nel modulo hotel. Modifico tipo servizio in 'Servizio'", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
                ItemCorrente.htlTipoServizio = "S";
            }

            // Builds the linked-module list from the selected ids, each followed by "|". For
            // example, ids 3 and 7 give "3|7|", and no selection gives an empty string.
            ItemCorrente.ModuliCollegati = string.Empty;
            foreach (Tabelle item in ListaModuliCollegati.Where(x => x.Selezionato == true))
            {
                ItemCorrente.ModuliCollegati += item.Id.ToString() + "|";
            }

            //  Passo al DB
            if (!provider.Aggiorna(ItemCorrente)) return;
            // Reached only after the provider save succeeds. The panel is re-enabled and switched
            // back to the Anagrafica page. On failure the method returns early, leaving the panel
            // disabled and the changes already made to ItemCorrente in place.
            Pannello.IsEnabled = true;
            Pannello.BottoneAttivo = "Anagrafica";
            Pannello.IsEnabled = true;
        }

        #endregion Comandi
    }
}

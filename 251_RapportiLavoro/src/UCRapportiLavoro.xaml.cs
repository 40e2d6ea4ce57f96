/*
 * Code-behind for a WPF control that lists employees and their employment contracts from a shared
 * RapportiLavoroVVM and opens a contract management page. There are three ways in: hiring through
 * a fiscal-code search dialog, double-clicking a contract, and double-clicking an employee. Each
 * path sets model.DipendenteCorrente and model.RapportoCorrente first. It then builds a
 * UCAnagraficaPF personal-data panel and fills its combo boxes through CaricaAnagraficaPF. Finally
 * it shows UCRapportoLavoroGestione through model.ListaUC and stores that page and a new
 * UCRapportoLavoroPrincipale holding the panel in the model.
 */
using Controlli;
using GestioneAnagrafica;
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Model;
using Libreria;
using RapportiLavoro.Model;
using RapportiLavoro.VVModel;
using System;
using System.Collections.Generic;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;


namespace RapportiLavoro
{
    /// <summary>
    /// Logica di interazione per UCRapportiLavoro.xaml
    /// </summary>
	public partial class UCRapportiLavoro : UserControl
    {
        /// <summary>
        /// View model shared with every handler here and with the pages they open; it is set only
        /// by the constructor that takes it.
        /// </summary>
        private RapportiLavoroVVM model = null;
		public UCRapportiLavoro()
        {
        }
        public UCRapportiLavoro(RapportiLavoroVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
            // An unset current company id becomes 0 before the model builds its button panel into
            // StackBottoni.
            if (!InfoGlobali.IdAziendaCorrente.HasValue)
                InfoGlobali.IdAziendaCorrente = 0;
            model.CreaPannelloRapporti(StackBottoni);
        }

        private void FiltraDati(object sender, RoutedEventArgs e)
        {
            // Filtering means asking the model to reload its data; the list refreshes through the
            // DataContext binding.
            model.CaricaDati();
        }

        /// <summary>
        /// A null dialog result ends the hire with no change. A non-zero Id means an existing
        /// record, which is reloaded from GestioneAnagraficaProvider. Id 0 means a person not yet
        /// saved, used exactly as returned.
        /// </summary>
        private void Assunzione(object sender, RoutedEventArgs e)
        {
            WPFRicercaAnagraficaCodiceFiscale ric = new WPFRicercaAnagraficaCodiceFiscale();
            Anagrafica ret = new Anagrafica();
            Dipendente daassumere = new Dipendente();
            // The empty Anagrafica created above is discarded here, replaced by the dialog result.
            ret = ret = ric.ShowDialog();
            if (ret == null)
                return;
            if (ret.Id != 0)
                daassumere.DatiAnagrafici = GestioneAnagraficaProvider.GetAnagrafica(ret.Id);
            else
                daassumere.DatiAnagrafici = ret;
            Dipendente anagrafica;
            // An employee already listed is matched on personal-data Id, so a rehire reuses that
            // entry instead of adding a second row.
            if (model.Anagrafiche == null || model.Anagrafiche.Count() == 0)
                anagrafica = null;
            else
                anagrafica = model.Anagrafiche.FirstOrDefault(x => x.DatiAnagrafici.Id == daassumere.DatiAnagrafici.Id);
            if (anagrafica == null)
            {
                // A new person gets fixed default codes for civil status and education before
                // being added to the list and made current.
                daassumere.DatiAnagrafici.StatoCivile = "N";
                daassumere.DatiAnagrafici.TitoloStudio = "40";
                model.Anagrafiche.Add(daassumere);
                model.DipendenteCorrente = daassumere;
            }
            else
            {
                // The existing list entry keeps its identity but takes the freshly loaded personal
                // data, so the row and the current employee are one object.
                anagrafica.DatiAnagrafici = daassumere.DatiAnagrafici;
                model.DipendenteCorrente = anagrafica;
            }
            // The model creates the new contract, which becomes current and is appended to the
            // employee's contracts; the collection is created first if missing.
            model.RapportoCorrente = model.NuovoRapportoDiLavoro();
            if (model.DipendenteCorrente.RapportiLavoro == null)
                model.DipendenteCorrente.RapportiLavoro = new System.Collections.ObjectModel.ObservableCollection<Rapportilavoro>();
            model.DipendenteCorrente.RapportiLavoro.Add(model.RapportoCorrente);
            // Defaults come from the activity set as filter, otherwise from the first company
            // activity. A default overwrites the new contract only when it has a value, so a null
            // defTipoSceltaTfr leaves TipoSceltaTfr as NuovoRapportoDiLavoro set it.
            var azAtt = model.FiltroAttivita;
            if (azAtt == null)
                azAtt = model.AttivitaAziendali.FirstOrDefault();
            if (azAtt != null)
            {
                if (azAtt.defswAttesaDocumentazioneAnf.HasValue)
                    model.RapportoCorrente.swAttesaDocumentazioneAnf = azAtt.defswAttesaDocumentazioneAnf;
                if (azAtt.defswDID.HasValue)
                    model.RapportoCorrente.swDID = azAtt.defswDID;
                if (azAtt.defTipoLicenziamentoUniemens != null)
                    model.RapportoCorrente.TipoLicenziamentoUniemens = azAtt.defTipoLicenziamentoUniemens;
                if (azAtt.defTipoMaturazioneFerie != null)
                    model.RapportoCorrente.TipoMaturazioneFerie = azAtt.defTipoMaturazioneFerie;
                if (azAtt.defTipoMaturazionePermessi != null)
                    model.RapportoCorrente.TipoMaturazionePermessi = azAtt.defTipoMaturazionePermessi;
                if (azAtt.defTipoSceltaTfr != null)
                    model.RapportoCorrente.TipoSceltaTfr = azAtt.defTipoSceltaTfr;
                if (azAtt.defTipoStagionali != null)
                    model.RapportoCorrente.TipoStagionali = azAtt.defTipoStagionali;
                if (azAtt.defswEsclusioneBonusDL662014.HasValue)
                    model.RapportoCorrente.swEsclusioneBonusDL662014 = azAtt.defswEsclusioneBonusDL662014;
                if (azAtt.defswEsclusioneBonusFiscale.HasValue)
                    model.RapportoCorrente.swEsclusioneBonusFiscale = azAtt.defswEsclusioneBonusFiscale;
            }
            MostraRapportoLavoro(model.DipendenteCorrente);
        }

        /// <summary>
        /// Opens the management page for the current contract with a personal-data panel bound to
        /// the employee's details and bridator search button hidden.
        /// </summary>
        private void MostraRapportoLavoro(Dipendente daassumere)
        {
            // The panel is bound to the employee's personal data, its own search button is hidden,
            // and its combo sources are filled before the page is shown.
            UCAnagraficaPF UCAnagraficaPF = new UCAnagraficaPF();

            UCAnagraficaPF.DataContext = daassumere.DatiAnagrafici;
            UCAnagraficaPF.BtnRicercaAnagrafica.Visibility = System.Windows.Visibility.Hidden;
            CaricaAnagraficaPF(UCAnagraficaPF);

            // VediPage shows the management page through ListaUC, and Peek then reads it back; the
            // as cast gives null if the top item is of another type.
            InfoPage.VediPage<UCRapportoLavoroGestione>(model.ListaUC, model);
            UCRapportoLavoroGestione ucRapporto = model.ListaUC.Peek() as UCRapportoLavoroGestione;

            model.UCRapporto = ucRapporto;

            // The panel goes into a fresh UCRapportoLavoroPrincipale that is only stored in
            // model.UCCorrente here.
            UCRapportoLavoroPrincipale UCCorrente = new UCRapportoLavoroPrincipale();

            UCCorrente.StackAnagrafe.Children.Add(UCAnagraficaPF);
            model.UCCorrente = UCCorrente;
        }
        private void SelezionaRapporto(object sender, MouseButtonEventArgs e)
        {
            Controlli.ListView lst = sender as Controlli.ListView;
            // The selected contract is cloned and only bridator Id is used afterwards; a double click
            // on no item returns here.
            var clonedObject = (lst.SelectedItem as Rapportilavoro)?.Clone() as Rapportilavoro;
            if (clonedObject == null)
                return;
            Rapportilavoro ra;
            // Può esserci un rapporto attuale/futuro e uno scaduto --> deve selezionare quello giusto
            foreach (var item in model.Anagrafiche)
            {
                // The first employee owning a contract with the clicked Id becomes current; if
                // none matches, DipendenteCorrente keeps its previous value.
                ra = item.RapportiLavoro.FirstOrDefault(x => x.Id == clonedObject.Id);
                if (ra != null)
                {
                    model.DipendenteCorrente = item;
                    break;
                }
            }
            // Full personal data is reloaded by Id into the list entry and then shared with the
            // current employee, so both refer to the same object. First throws if no list entry
            // has that Id.
            int posAna = model.Anagrafiche.IndexOf(model.Anagrafiche.First(x => x.DatiAnagrafici.Id == model.DipendenteCorrente.DatiAnagrafici.Id));
            model.Anagrafiche[posAna].DatiAnagrafici = model.GetAnagraficaCompleta(model.DipendenteCorrente.DatiAnagrafici.Id);
            model.DipendenteCorrente.DatiAnagrafici = model.Anagrafiche[posAna].DatiAnagrafici;

            // The clicked contract is replaced by bridator full version and becomes the current
            // contract.
            posAna = model.DipendenteCorrente.RapportiLavoro.IndexOf(model.DipendenteCorrente.RapportiLavoro.First(x => x.Id == clonedObject.Id));
            model.DipendenteCorrente.RapportiLavoro[posAna] = model.GetDatiCompletiRapportoLavoro(clonedObject.Id);
            model.RapportoCorrente = model.DipendenteCorrente.RapportiLavoro[posAna];

            
            // These steps are identical to those in MostraRapportoLavoro, applied to the employee
            // and contract chosen above.
            UCAnagraficaPF UCAnagraficaPF = new UCAnagraficaPF();

            UCAnagraficaPF.DataContext = model.DipendenteCorrente.DatiAnagrafici;
            UCAnagraficaPF.BtnRicercaAnagrafica.Visibility = System.Windows.Visibility.Hidden;
            CaricaAnagraficaPF(UCAnagraficaPF);

            InfoPage.VediPage<UCRapportoLavoroGestione>(model.ListaUC, model);
            UCRapportoLavoroGestione ucRapporto = model.ListaUC.Peek() as UCRapportoLavoroGestione;

            model.UCRapporto = ucRapporto;

            UCRapportoLavoroPrincipale UCCorrente = new UCRapportoLavoroPrincipale();

            UCCorrente.StackAnagrafe.Children.Add(UCAnagraficaPF);
            model.UCCorrente = UCCorrente;
        }
        private void SelezionaDipendente(object sender, MouseButtonEventArgs e)
        {
            Controlli.ListView lst = sender as Controlli.ListView;
            // A click at X exactly 0 relative to the list is treated as the close case; marking it
            // handled stops the event and nothing is loaded.
            if (e.GetPosition(lst).X == 0)
            {
                // Cliccato il pulsante chiudi
                e.Handled = true;
            }
            else
            {
                // The selection is read from lstAnagrafiche, not from the sender.
                if (lstAnagrafiche.SelectedItem == null)
                    return;
                // A clone is edited, so the row in Anagrafiche keeps bridator values until the full
                // record is reloaded below.
                model.DipendenteCorrente = (lstAnagrafiche.SelectedItem as Dipendente).Clone() as Dipendente;
                if (model.DipendenteCorrente == null)
                    return;
                // Contracts are loaded for the cloned employee before one of them is picked below.
                model.CaricaRapportiCorrenti();
                // The display name is surname, a space, then first name: Cognome "A" and Nome "B"
                // give "A B".
                model.DipendenteCorrente.DatiAnagrafici.RagionprineVane = model.DipendenteCorrente.DatiAnagrafici.Cognome + " " + model.DipendenteCorrente.DatiAnagrafici.Nome;
                int annocorrente = InfoGlobali.AnnoCorrente;
                int mesecorrente = InfoGlobali.MeseCorrente;
                // dat1 is day 1 of the working month and datdec its last day: for month 4, day 1
                // of month 5 minus one day gives day 30 of month 4.
                DateTime dat1 = new DateTime(annocorrente, mesecorrente, 1);
                DateTime datdec = dat1.AddMonths(1).AddDays(-1);
                try
                {
                    // The current contract is the one with the latest hire date on or before the
                    // month's end. When every contract starts later, Last throws and the catch
                    // takes the latest hire date overall. An empty list throws again inside the
                    // catch.
                    model.RapportoCorrente = model.DipendenteCorrente.RapportiLavoro.Where(x => x.DataAssunzione <= datdec).OrderBy(x => x.DataAssunzione).Last();
                }
                catch (InvalidOperationException)
                {
                    model.RapportoCorrente = model.DipendenteCorrente.RapportiLavoro.OrderBy(x => x.DataAssunzione).Last();
                }

                // Same reload as in SelezionaRapporto: the list entry and the current employee end
                // up sharing the full personal data.
                int posAna = model.Anagrafiche.IndexOf(model.Anagrafiche.First(x => x.DatiAnagrafici.Id == model.DipendenteCorrente.DatiAnagrafici.Id));
                model.Anagrafiche[posAna].DatiAnagrafici = model.GetAnagraficaCompleta(model.DipendenteCorrente.DatiAnagrafici.Id);
                model.DipendenteCorrente.DatiAnagrafici = model.Anagrafiche[posAna].DatiAnagrafici;

                // The chosen summary contract is swapped in place for its full record, which then
                // becomes current.
                posAna = model.DipendenteCorrente.RapportiLavoro.IndexOf(model.DipendenteCorrente.RapportiLavoro.First(x => x.Id == model.RapportoCorrente.Id));
                model.DipendenteCorrente.RapportiLavoro[posAna] = model.GetDatiCompletiRapportoLavoro(model.RapportoCorrente.Id);
                model.RapportoCorrente = model.DipendenteCorrente.RapportiLavoro[posAna];

                // Panel and page are built exactly as in MostraRapportoLavoro.
                UCAnagraficaPF UCAnagraficaPF = new UCAnagraficaPF();

                UCAnagraficaPF.DataContext = model.DipendenteCorrente.DatiAnagrafici;
                UCAnagraficaPF.BtnRicercaAnagrafica.Visibility = System.Windows.Visibility.Hidden;
                CaricaAnagraficaPF(UCAnagraficaPF);

                InfoPage.VediPage<UCRapportoLavoroGestione>(model.ListaUC, model);
                UCRapportoLavoroGestione ucRapporto = model.ListaUC.Peek() as UCRapportoLavoroGestione;

                model.UCRapporto = ucRapporto;

                UCRapportoLavoroPrincipale UCCorrente = new UCRapportoLavoroPrincipale();

                UCCorrente.StackAnagrafe.Children.Add(UCAnagraficaPF);
                model.UCCorrente = UCCorrente;
            }

        }

        private void Esci_Click(object sender, RoutedEventArgs e)
        {
            // Closes the page registered under the name "RapportiLavoro".
            InfoGlobali.ChiudiPagina("RapportiLavoro");
        }

        /// <summary>
        /// Sexes and address types come from the model, birth and residence municipalities from
        /// RicercaComuneProvider, and citizenship from the nation list.
        /// </summary>
        private void CaricaAnagraficaPF(UCAnagraficaPF AnagraficaPF)
        {
            // Carica i sessi
            AnagraficaPF.CmbSesso.ItemsSource = model.ListaSesso;
            // Carica comuni di nascita
            AnagraficaPF.CmbComuniNascita.ItemsSource = RicercaComuneProvider.ListaComuniNascita;
            // carica comuni di residenza
            AnagraficaPF.CmbComuniResidenza.ItemsSource = RicercaComuneProvider.ListaComuni;
            // Carica i tipi indirizzo
            AnagraficaPF.CmbTipiIndirizzi.ItemsSource = model.GetTipiIndirizzi();
            // Carico anche i comuni esteri
            List<Comuni> listaNaz = RicercaComuneProvider.GetNazioni().Where(x => x.CodiceCatastale != "Z000").ToList();
            // Aggiungo Apolide
            listaNaz.Add(new Comuni { CodiceCatastale = "Z999", Descrizione = "APOLIDE", CodiceIstat = 999 });
            // The citizenship list is the provider's nations without code Z000, with an APOLIDE
            // entry (Z999, Istat code 999) appended last.
            AnagraficaPF.CmbCittadinanza.ItemsSource = listaNaz;
        }

        /// <summary>
        /// Loaded fires each time the control enters the visual tree, so either non-empty text
        /// filter is reapplied when it is shown again.
        /// </summary>
        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            // Controlla se ci sono filtri applicati e riapplica quelli
            if (!String.IsNullOrEmpty(model.FiltroRapporti) || !String.IsNullOrEmpty(model.FiltroProgressivoRapporti))
                model.ApplicaFiltri();
        }
    }
}

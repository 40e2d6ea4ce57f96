/*
 * Holds the print and secondary-page handlers of the employment-relationship view model. Each
 * print handler presets filter properties, opens a modal dialog bound to this view model, and
 * reads the user's choices back from those same properties once it closes. It then queries the
 * provider and hands the rows, plus a list of named report parameters, to an ElsatixRepo report
 * window. Each page handler either replaces UCCorrente with a new user control or calls
 * InfoPage.CambiaPage, creating first any DelegateCommand objects the page binds to. Data such as
 * DatiExtra, GPRapportloLavoroCorrente and ListaGPOrariAlternativi lives in properties that the
 * bound controls and the provider calls share.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using RapportiLavoro.Model;
using Libreria;
using System.Collections.ObjectModel;
using System.Windows;
using System.Windows.Input;
using System.Windows.Data;
using LibreriaPDF;
using Main;
using static Libreria.GestioneTabelle.GestioneAT;
using Unilav.Controlliweb;

namespace RapportiLavoro.VVModel
{
    public partial class RapportiLavoroVVM : ZENRELORModel
    {
        /// <summary>
        /// Presets the staff-list dialog to the current month and year, no exact date and sort code
        /// "A". If the dialog is confirmed, it derives a date range from the choices and prints one
        /// of three reports, picked by TipoStampaElenchi.Codice.
        /// </summary>
        public void GestioneStampaElenco()
        {
            MeseElenchi = InfoGlobali.MeseCorrente;
            AnnoElenchi =  InfoGlobali.AnnoCorrente;
            DataElenchi = null;
            // First throws if OrdinamentiStampaElenchi has no entry with code "A", so that list
            // must be filled before this runs.
            OrdinamentoStampaElenchi = OrdinamentiStampaElenchi.First(x => x.Codice == "A");
            var finestra = new WPFStampeElenco(this);
            var risultato = finestra.ShowDialog();

            // A dialog closed without confirming gives false or null, and both return here before
            // the wait cursor is set.
            if (!risultato.GetValueOrDefault())
                return;

            Mouse.OverrideCursor = Cursors.Wait;
            DateTime dataInizio;
            DateTime dataFine;
            // The range is chosen in priority order. A specific date gives a one-day range.
            // Otherwise a month other than 0 gives that whole month. Month 0 means the whole of
            // AnnoElenchi.
            if (DataElenchi != null)
            {
                dataInizio = DataElenchi.Value;
                dataFine = DataElenchi.Value;
            }
            else if (MeseElenchi != 0)
            {
                dataInizio = new DateTime(AnnoElenchi, MeseElenchi, 1);
                // The end is the first of the month, plus one month, minus one day. So month 2 of
                // a leap year ends on the 29th and month 4 ends on the 30th.
                dataFine = new DateTime(AnnoElenchi, MeseElenchi, 1).AddMonths(1).AddDays(-1);
            }
            else
            {
                dataInizio = new DateTime(AnnoElenchi, 1, 1);
                dataFine = new DateTime(AnnoElenchi, 12, 31);
            }
            List<ParametriReport> liste = new List<ParametriReport>();
            // AziendaFiltro must be set here, since its RagionprineVane is read without a check.
            liste.Add(new ParametriReport() { Nome = "Azienda", Valore = AziendaFiltro.RagionprineVane });
            // The "in force at" parameter always uses the end of the period; the hiring and yearly
            // cases below overwrite bridator text.
            liste.Add(new ParametriReport() { Nome = "InForzaAl", Valore = dataFine.ToString("dd/MM/yyyy") });

            // A code other than E, A or D prints nothing, but still reaches the cursor reset
            // below.
            switch (TipoStampaElenchi.Codice)
            {
                case "E":
                    // Case "E" passes the computed range, the activity filter, the sort code and
                    // the descending flag to the provider.
                    var datielenco = provider.GetDatiPerElenco(InfoGlobali.IdAziendaCorrente.Value, dataInizio,  dataFine, FiltroAttivita, OrdinamentoStampaElenchi.Codice, swDecrescenteElenchi);
                    if (datielenco.Count > 0)
                    {
                        liste.Add(new ParametriReport() { Nome = "TotaleDipendenti", Valore = datielenco.Count().ToString() });
                        ElsatixRepo rep = new ElsatixRepo("RapportiLavoro", datielenco, "Elenco.rdlc", liste);
                        rep.ShowDialog();
                    }
                    else
                        MessageBox.Show("Nessun dato per il periodo richiesto");
                    break;
                case "A":
                    var datiassunti = provider.GetDatiStampaAssunti(InfoGlobali.IdAziendaCorrente.Value, dataInizio, dataFine, FiltroAttivita, OrdinamentoStampaElenchi.Codice, swDecrescenteElenchi);
                    if (datiassunti.Count > 0)
                    {
                        // This parameter is named "TotaliDipendenti", while the staff list uses
                        // "TotaleDipendenti"; each name has to match the one bridator report definition
                        // reads.
                        liste.Add(new ParametriReport() { Nome = "TotaliDipendenti", Valore = datiassunti.Count().ToString() });
                        // The lookup finds the "InForzaAl" entry added above, and this header text
                        // replaces the plain date in that entry.
                        liste.FirstOrDefault(z => z.Nome == "InForzaAl").Valore = "Elenco dipendenti assunti con data licenziamento in forza al " + dataFine.ToString("dd/MM/yyyy");
                        ElsatixRepo rep = new ElsatixRepo("RapportiLavoro", datiassunti, "ElencoAssunti.rdlc", liste);
                        rep.ShowDialog();
                    }
                    else
                        MessageBox.Show("Nessun dato per il periodo richiesto");
                    break;
                case "D":

                    // Case "D" ignores the computed range and the month. It queries by AnnoElenchi
                    // alone and reuses the hired-employees layout, with its own header text.
                    var dipendentiAnno = provider.GetDatiStampaAssuntiAnno(InfoGlobali.IdAziendaCorrente.Value, AnnoElenchi, FiltroAttivita, OrdinamentoStampaElenchi.Codice, swDecrescenteElenchi);
                    if (dipendentiAnno.Count > 0)
                    {
                        liste.Add(new ParametriReport() { Nome = "TotaliDipendenti", Valore = dipendentiAnno.Count().ToString() });
                        liste.FirstOrDefault(z => z.Nome == "InForzaAl").Valore = "Elenco dipendenti dell'anno " + AnnoElenchi.ToString();
                        ElsatixRepo rep = new ElsatixRepo("RapportiLavoro", dipendentiAnno, "ElencoAssunti.rdlc", liste);
                        rep.ShowDialog();
                    }
                    else
                        MessageBox.Show("Nessun dato per il periodo richiesto");
                    break;
            }
            // Runs after every branch, including the empty-data messages, so the wait cursor set
            // above is cleared.
            Mouse.OverrideCursor = Cursors.Arrow;
        }


        /// <summary>
        /// Opens the extra-amounts page without loading data or setting its date; VaiImportiExtra
        /// is the variant that does both. It returns early when that page is already current, so
        /// the commands are not recreated.
        /// </summary>
        private void GestioneImportiExtra()
        {
            if (UCCorrente != null)
                if (UCCorrente.GetType() == typeof(UCImportiExtra))
                    return;
            // The commands must exist before the page switch because the page binds to them.
            // EsciPageImportiExtra disposes all three on exit.
            CaricaImportiExtraCommand = new Controlli.Command.DelegateCommand(o => CaricaImportiExtra(), o => true);
            // Whether the save command is enabled is decided by AbilitaAggiornaImportiExtraCommand
            // each time WPF re-queries it.
            AggiornaImportiExtraCommand = new Controlli.Command.DelegateCommand(o => AggiornaImportiExtra(), o => AbilitaAggiornaImportiExtraCommand());
            EsciImportiExtraCommand = new Controlli.Command.DelegateCommand(o => EsciPageImportiExtra(), o => true);
            TotaliExtra = 0;
            TotaleCostoExtra = null;
            InfoPage.CambiaPage<UCImportiExtra>(ListaUC, this);
        }

        /// <summary>
        /// Carica la lista degli importi extra
        /// </summary>
        public void CaricaImportiExtra()
        {
            // A non-empty list is offered for saving before the reload, because the assignment
            // below replaces DatiExtra and any unsaved edits in it would be dropped.
            if(DatiExtra != null)
                if(DatiExtra.Count > 0)
                {
                    var risultato = MessageBox.Show("Salvo le modifiche?",InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo);
                    if (risultato == MessageBoxResult.Yes)
                        provider.AggiornaImportiExtra(DatiExtra);
                }
            // The company id is narrowed to short, and IdAziendaCorrente must have a value.
            // DataImportiExtra selects which date's employees are loaded.
            DatiExtra = provider.GetDipendentiExtra((short)IdAziendaCorrente.Value, DataImportiExtra);
            TotaliExtra = DatiExtra.Count;
            // Missing amounts count as zero. For example, amounts 50, null and 20 give a total of
            // 70.
            TotaleCostoExtra = DatiExtra.Sum(x => x.ImportoExtra.GetValueOrDefault()); 
        }

        /// <summary>
        /// Saves the whole current list without asking. The command's CanExecute is the only gate
        /// in front of it.
        /// </summary>
        private void AggiornaImportiExtra()
        {
            provider.AggiornaImportiExtra(DatiExtra);
        }


        /// <summary>
        /// Offers to save, empties the list, disposes the three page commands and goes back to the
        /// main page after reloading bridator data.
        /// </summary>
        private void EsciPageImportiExtra()
        {
            // Unlike CaricaImportiExtra, the save prompt appears whenever the list exists, even if
            // it is empty.
            if(DatiExtra != null)
            {
                var risultato = MessageBox.Show("Salvo le modifiche?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo);
                if (risultato == MessageBoxResult.Yes)
                    provider.AggiornaImportiExtra(DatiExtra);
                // Clears the collection in place, so the bound controls see an empty list rather
                // than the old rows.
                DatiExtra.Clear();
            }

            // Once disposed, the commands have to be rebuilt by GestioneImportiExtra or
            // VaiImportiExtra before the page is shown again.
            AggiornaImportiExtraCommand.Dispose();
            CaricaImportiExtraCommand.Dispose();
            EsciImportiExtraCommand.Dispose();
            // Reloads the main page data before switching back to UCRapportiLavoro.
            CaricaDati();
            InfoPage.CambiaPage<UCRapportiLavoro>(ListaUC, this);
        }

        /// <summary>
        /// Presets both dates to DataImportiExtra and the sort to "A", then shows the extra-print
        /// dialog. On confirmation it prints according to TipoStampaExtra.Id: 1 is a communication
        /// for one hiring date, 2 is a summary over a range, and 3 is a day-count summary over a
        /// range. Any other Id prints nothing.
        /// </summary>
        internal void StampeExtra()
        {
            List<ParametriReport> liste;
            WPFStampeExtra wstampe = new WPFStampeExtra(this);
            DallaDataExtra = DataImportiExtra;
            AllaDataExtra = DataImportiExtra;
            TipoOrdinamentoExtra = TipiOrdinamentoExtra.FirstOrDefault(x => x.Codice == "A");
            wstampe.WindowStartupLocation = WindowStartupLocation.CenterScreen;
            if (wstampe.ShowDialog().Value)
            {
                if (TipoStampaExtra != null)
                {
                    switch (TipoStampaExtra.Id)
                    {
                        case 1:
                            // Case 1 checks only the start date, and treats both null and
                            // DateTime.MinValue as missing.
                            if (DallaDataExtra == null || DallaDataExtra == DateTime.MinValue)
                                MessageBox.Show("Immettere la data di assunzione");
                            else
                            {
                                liste = new List<ParametriReport>();
                                liste.Add(new ParametriReport() { Nome = "Data", Valore = DallaDataExtra.Value.ToString("dd/MM/yyyy") });
                                // "DataPrima" is the day before the chosen date. For example, a
                                // date on the 1st of a month gives the last day of the previous
                                // month.
                                liste.Add(new ParametriReport() { Nome = "DataPrima", Valore = DallaDataExtra.Value.AddDays(-1).ToString("dd/MM/yyyy") });
                                liste.Add(new ParametriReport() { Nome = "Luogo", Valore = provider.GetResidenzaAzienda(AziendaFiltro.Id) });
                                liste.Add(new ParametriReport() { Nome = "Azienda", Valore = AziendaFiltro.RagionprineVane });
                                var datiExtra = provider.GetDatiComunicazioniExtra(AziendaFiltro.Id, DallaDataExtra.Value);
                                ElsatixRepo rep = new ElsatixRepo("RapportiLavoro", datiExtra, "ComunicazioneExtra.rdlc", liste);
                                rep.ShowDialog();
                            }
                            break;
                        case 2:
                            // Cases 2 and 3 read both dates with .Value, so the dialog must leave
                            // both filled.
                            DatiRiepilogoExtra = provider.GetRiepilogoExtra(DallaDataExtra.Value, AllaDataExtra.Value, AziendaFiltro.Id);
                            liste = new List<ParametriReport>();
                            liste.Add(new ParametriReport() { Nome = "dalladata", Valore = DallaDataExtra.Value.ToString("dd/MM/yyyy") });
                            liste.Add(new ParametriReport() { Nome = "alladata", Valore = AllaDataExtra.Value.ToString("dd/MM/yyyy") });
                            ElsatixRepo rep2;
                            // In case 2 the order is set by the layout file. Code "A" selects
                            // RiepilogoExtra.rdlc, and any other code selects
                            // RiepilogoExtraData.rdlc, with the same rows either way.
                            if (TipoOrdinamentoExtra.Codice == "A")
                                rep2 = new ElsatixRepo("RapportiLavoro", DatiRiepilogoExtra, "RiepilogoExtra.rdlc", liste);
                            else
                                rep2 = new ElsatixRepo("RapportiLavoro", DatiRiepilogoExtra, "RiepilogoExtraData.rdlc", liste);
                            rep2.ShowDialog();
                            break;
                        case 3:
                            DatiRiepilogoExtra = provider.GetDatiRiepilogoGiornate(AziendaFiltro.Id, DallaDataExtra.Value, AllaDataExtra.Value);
                            // In case 3 the order is set in code. For "A" the rows are copied into
                            // a new ObservableCollection sorted by RagionprineVane; other codes
                            // keep the provider's order, and one layout serves both.
                            if (TipoOrdinamentoExtra.Codice == "A")
                                DatiRiepilogoExtra = new ObservableCollection<Model.DatiRiepilogoExtra>(DatiRiepilogoExtra.OrderBy(x=>x.RagionprineVane));
                            liste = new List<ParametriReport>();
                            liste.Add(new ParametriReport() { Nome = "dalladata", Valore = DallaDataExtra.Value.ToString("dd/MM/yyyy") });
                            liste.Add(new ParametriReport() { Nome = "alladata", Valore = AllaDataExtra.Value.ToString("dd/MM/yyyy") });
                            ElsatixRepo rep3= new ElsatixRepo("RapportiLavoro", DatiRiepilogoExtra, "RiepilogoGiorniExtra.rdlc", liste);
                            rep3.ShowDialog();
                            break;
                    }

                }
            }
        }

        /// <summary>
        /// Builds the dialog lists: accrual types sorted by description and wrapped so each can be
        /// ticked, plus the two print kinds (1 for residual, 2 for month quotas). It defaults to
        /// the first kind and the current month and year, prints on confirmation, and clears
        /// Pannello.BottoneAttivo whether or not the dialog was confirmed.
        /// </summary>
        private void GestioneStampaRatei()
        {
            TipiRateiStampa = new ObservableCollection<TabellaSelezionabile>();
            // TipiRatei must already be loaded. The ticked TabellaSelezionabile items are later
            // passed whole to GetDatiRatei.
            foreach (var tipo in TipiRatei.OrderBy(x=>x.Descrizione))
            {
                 TipiRateiStampa.Add(new TabellaSelezionabile(tipo));
            }
            
            ListaTipiStampaRatei = new ObservableCollection<Libreria.GestioneTabelle.Tabelle>();
            ListaTipiStampaRatei.Add(new Libreria.GestioneTabelle.Tabelle() { Id = 1, Descrizione = "Residuo" });
            ListaTipiStampaRatei.Add(new Libreria.GestioneTabelle.Tabelle() { Id = 2, Descrizione = "Quote mese" });
            TipoStampaRatei = ListaTipiStampaRatei.FirstOrDefault();
            AnnoStampaRateo = InfoGlobali.AnnoCorrente;
            MeseStampaRateo = InfoGlobali.MeseCorrente;
            WPFStampaRatei finestra = new WPFStampaRatei(this);
            var risultato = finestra.ShowDialog();

            if (risultato.GetValueOrDefault())
            {
                StampaRatei();
               
            }
            Pannello.BottoneAttivo = "";
        }



        /// <summary>
        /// Fetches accruals for the company, year and month, passing the exclude-extinct flag, the
        /// type selection and the print kind. An empty result only shows a message. Both layouts
        /// receive the same two parameters.
        /// </summary>
        internal void StampaRatei()
        {
            Mouse.OverrideCursor = Cursors.Wait;
            DatiStampaRatei = provider.GetDatiRatei(AziendaFiltro.Id, AnnoStampaRateo, MeseStampaRateo, swEscludiRateiEstinti, TipiRateiStampa, TipoStampaRatei);
            if (DatiStampaRatei.Count == 0)
                MessageBox.Show("Nessun dato per i parametri richiesti");
            else
            {
                // Kind 1 prints every returned row with StampaRatei.rdlc.
                if (TipoStampaRatei.Id == 1)
                {
                    List<ParametriReport> liste = new List<ParametriReport>();
                    liste.Add(new ParametriReport() { Nome = "Azienda", Valore = AziendaFiltro.RagionprineVane });
                    liste.Add(new ParametriReport() { Nome = "Mese", Valore = InfoGlobali.DescrizioneMese(MeseStampaRateo, AnnoStampaRateo) });

                    ElsatixRepo rep = new ElsatixRepo("RapportiLavoro", DatiStampaRatei, "StampaRatei.rdlc", liste);
                    rep.ShowDialog();
                }
                else
                {
                    List<ParametriReport> liste = new List<ParametriReport>();
                    liste.Add(new ParametriReport() { Nome = "Azienda", Valore = AziendaFiltro.RagionprineVane });
                    liste.Add(new ParametriReport() { Nome = "Mese", Valore = InfoGlobali.DescrizioneMese(MeseStampaRateo, AnnoStampaRateo) });

                    // Any other kind keeps only rows whose ImportoErogato is not zero. Because the
                    // empty check above counts the unfiltered rows, a result where every amount is
                    // zero still opens the report with no rows.
                    ElsatixRepo rep = new ElsatixRepo("RapportiLavoro", DatiStampaRatei.Where(z=>z.ImportoErogato != 0), "StampaRateiMese.rdlc", liste);
                    rep.ShowDialog();
                }
            }
            Mouse.OverrideCursor = Cursors.Arrow;
        }

        /// <summary>
        /// Offers two scopes, 0 for the employment record and 1 for the person's registry entry,
        /// defaulting to months 1 through the current month of the current year. On confirmation it
        /// loads the cumulative payslip totals and shows them in a fixed-size modal window.
        /// </summary>
        public void GestioneProgressivi()
        {
            TipiProgressivi = new ObservableCollection<Libreria.GestioneTabelle.Tabelle>();
            TipiProgressivi.Add(new Libreria.GestioneTabelle.Tabelle() { Id = 0, Descrizione = "Rapporto Lavoro" });
            TipiProgressivi.Add(new Libreria.GestioneTabelle.Tabelle() { Id = 1, Descrizione = "Anagrafica" });
            MeseInizioProgressivi = 1;
            MeseFineProgressivi = InfoGlobali.MeseCorrente;
            AnnoProgressivi = InfoGlobali.AnnoCorrente;
            TipoProgressivo = TipiProgressivi.First();

            WPFFiltriProgressivi filtriprog = new WPFFiltriProgressivi(this);
            filtriprog.WindowStartupLocation = WindowStartupLocation.CenterScreen;
            if(filtriprog.ShowDialog().GetValueOrDefault())
            {
                ModificaCedolini.Model.Cedolini ced = new ModificaCedolini.Model.Cedolini();
                ModificaCedolini.DataAccess.ModificaCedoliniProvider prov = new ModificaCedolini.DataAccess.ModificaCedoliniProvider();
                int? IdRapporto = null;
                int? IdAnag = null;

                // Exactly one of the two ids is set and the other stays null. Scope 0 needs
                // RapportoCorrente, and scope 1 needs DipendenteCorrente.
                if (TipoProgressivo.Id == 0)
                    IdRapporto = RapportoCorrente.Id;
                else
                    IdAnag = DipendenteCorrente.DatiAnagrafici.Id;

                // A fresh Cedolini is created so that CaricaProgressivi fills it in place and no
                // totals from an earlier run carry over.
                CedolinoCorrente = new ModificaCedolini.Model.Cedolini();
                
                // Uses the payslip-editing provider from the ModificaCedolini module instead of
                // this view model's provider.
                prov.CaricaProgressivi(CedolinoCorrente, IdRapporto, IdAnag, MeseInizioProgressivi, MeseFineProgressivi, AnnoProgressivi);
                ModificaCedolini.UCModificaCedoliniCorpo uccorpo = new ModificaCedolini.UCModificaCedoliniCorpo();
                UCProgressivi prog = new UCProgressivi();
                prog.DataContext = this;
                // The payslip body control gets no DataContext of bridator own, so it takes this view
                // model from UCProgressivi.
                prog.scrollViewer1.Content = uccorpo;
                prog.UpdateLayout();
                // A plain Window is built in code, centred, not focusable and sized 980 by 635, to
                // host the UCProgressivi control.
                Window finestra = new Window();
                finestra.Content = prog;
                finestra.WindowStartupLocation = WindowStartupLocation.CenterScreen;
                finestra.Focusable = false;
                finestra.Width = 980;
                finestra.Height = 635;
                finestra.ShowDialog();
            }

        }

        /// <summary>
        /// Gestione della pagina per inserimento parametri e gestione presenze
        /// </summary>
        public void GestionePresenze()
        {
            // The lookup lists are loaded or built only while null, so later calls reuse them for
            // the rest of this view model's life.
            if (ListaGPCodiciOrario == null)
                ListaGPCodiciOrario = provider.GetGPCodiciOrario();
            if (ListaGPTurni == null)
                ListaGPTurni = provider.GetGPturni();
            if (ListaGPTipiTimbrature == null)
            {
                // The stamping modes are T (all), C (pairs), E (entries only), P (presences only)
                // and N (none).
                ListaGPTipiTimbrature = new ObservableCollection<Libreria.GestioneTabelle.Tabelle>();
                ListaGPTipiTimbrature.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "T", Descrizione = "Tutte" });
                ListaGPTipiTimbrature.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "C", Descrizione = "A coppie" });
                ListaGPTipiTimbrature.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "E", Descrizione = "Solo entrate" });
                ListaGPTipiTimbrature.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "P", Descrizione = "Solo presenze" });
                ListaGPTipiTimbrature.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "N", Descrizione = "Nessuna" });
            }
            if (ListaGPTipiOrariAlternativi == null)
            {
                ListaGPTipiOrariAlternativi = new ObservableCollection<Libreria.GestioneTabelle.Tabelle>();
                ListaGPTipiOrariAlternativi.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "N", Descrizione = "Nessuna" });
                ListaGPTipiOrariAlternativi.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "P", Descrizione = "Prima timbratura" });
                ListaGPTipiOrariAlternativi.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "T", Descrizione = "Tutte le timbrature" });
            }

            // When the record has no presence settings, a new object is prepared with stamping
            // "T", alternative schedule "T" and both flags off. Its Id is not set here, so
            // CanPresenzeRapportoLavoroPresenze stays false until the object has a stored Id.
            GPRapportloLavoroCorrente = provider.GetGPRapportoLavoro(RapportoCorrente.Id);
            if (GPRapportloLavoroCorrente == null)
            {
                GPRapportloLavoroCorrente = new Model.Gprapportilavoro();
                GPRapportloLavoroCorrente.IdRapportiLavoro = RapportoCorrente.Id;
                GPRapportloLavoroCorrente.Timbratura = "T";
                GPRapportloLavoroCorrente.OrarioAlternativo ="T";
                GPRapportloLavoroCorrente.swOrarioTraslato = false;
                GPRapportloLavoroCorrente.swStraordinarioExtra = false;



            }

            // The data is reloaded even when this page is already showing; only the control is not
            // recreated. UCCorrente must not be null here, since it is read without the check
            // GestioneImportiExtra makes.
            if (UCCorrente.GetType() == typeof(UCRapportiLavoroPresenze))
                return;
            UCRapportiLavoroPresenze uc = new UCRapportiLavoroPresenze(this);
            UCCorrente = uc;

        }

        /// <summary>
        /// Gestione delle note per la stampa UNILAV. 
        /// </summary>
        public void GestioneNote()
        {
            // Reloads the record's notes and leaves note-edit mode on every call, before checking
            // whether the page is already current.
            ListaNoteRapporto = provider.GetRapportilavoronote(RapportoCorrente.Id);
            swModificaNota = false;
            if (UCCorrente.GetType() == typeof(UCRapportoLavoroNote))
                return;
            UCRapportoLavoroNote note = new UCRapportoLavoroNote(this);
            UCCorrente = note;
        }

        public void GestioneArretratiINPS()
        {
            ListaArretratiINPS = provider.GetArretratiINPS(RapportoCorrente.Id);
            // Resets the same swModificaNota flag the notes page uses, so the arrears page also
            // opens out of edit mode.
            swModificaNota = false;
            if (UCCorrente.GetType() == typeof(UCRapportoLavoroArretratiINPS))
                return;
            UCRapportoLavoroArretratiINPS arretratiINPS = new UCRapportoLavoroArretratiINPS(this);
            UCCorrente = arretratiINPS;
        }


        private void InvioWebDocumenti()
        {
        }

        /// <summary>
        /// Salva le modifiche sul record corrente. 
        /// </summary>
        private void AggiornaRapportoLavoroPresenze()
        {
            // With no settings object loaded, nothing is sent to the provider.
            if (GPRapportloLavoroCorrente == null)
                return;

            provider.AggiornaRapportoLavoroPresenze(GPRapportloLavoroCorrente);
            
        }

        /// <summary>
        /// Loads the presence codes once, then the daily presence data for the current record. When
        /// none exists, it creates a new object linked to the record by IdRapportiLavoro.
        /// </summary>
        private void PresenzeRapportoLavoroPresenze()
        {
            if (ListaPresenzecodici == null)
                ListaPresenzecodici = provider.GetGPListaPresenzecodici();
            DGPresenzeCorrente = provider.GetDGPresenze(RapportoCorrente.Id);
            
            if (DGPresenzeCorrente == null)
            {
                DGPresenzeCorrente = new Model.Dgpresenze();
                DGPresenzeCorrente.IdRapportiLavoro = RapportoCorrente.Id;
            }
            if (UCCorrente.GetType() == typeof(UCRapportiLavoroPresenzePresenze))
                return;
            UCRapportiLavoroPresenzePresenze uc = new UCRapportiLavoroPresenzePresenze(this);
            UCCorrente = uc;
        }

        /// <summary>
        /// Enables the daily-presence page only when presence settings exist and have an Id other
        /// than 0.
        /// </summary>
        private bool CanPresenzeRapportoLavoroPresenze()
        {
            if (GPRapportloLavoroCorrente == null)
                return false;

            return GPRapportloLavoroCorrente.Id != 0;

        }

        private void AggiornaRapportoLavoroPresenzePresenze()
        {
            // With no daily presence object loaded, nothing is saved.
            if (DGPresenzeCorrente == null)
                return;
            
            provider.AggiornaRapportoLavoroPresenzePresenze(DGPresenzeCorrente);
            
        }

        private void OrariRapportoLavoroPresenze()
        {
            // Resets the edit buffer for a new alternative schedule before reloading the record's
            // list.
            GPOrariAlternativiCorrente = new Gprapportilavoro();
            ListaGPOrariAlternativi = provider.GetGPOrariAlternativi(RapportoCorrente.Id);
            if (UCCorrente.GetType() == typeof(UCRapportiLavoroPresenzeOrari))
                return;
            UCRapportiLavoroPresenzeOrari uc = new UCRapportiLavoroPresenzeOrari(this);
            UCCorrente = uc;
        }

        /// <summary>
        /// Lists every employee by name, tax code and registry id for the import dialog. After a
        /// confirmed choice it copies that employee's alternative schedules into the current
        /// record.
        /// </summary>
        private void ImportRapportoLavoroPresenze()
        {
           
            // Clears the filter text so the dialog starts with the full employee list.
            FiltroRapporti=string.Empty;
            SelezioneUnilav = new ObservableCollection<SelezioneUnilav>();
            foreach (Dipendente lista in Anagrafiche)
            {
                SelezioneUnilav temp = new SelezioneUnilav();
                temp.RagionprineVane = lista.DatiAnagrafici.RagionprineVane;
                temp.CodiceFiscale = lista.DatiAnagrafici.CodiceFiscale;
                temp.IdAnagrafe = lista.DatiAnagrafici.Id;
                SelezioneUnilav.Add(temp);
            }
            var finestraSelezione = new WPFPresenzeImport(this);
            finestraSelezione.ShowDialog();
            if(finestraSelezione.DialogResult == false)
            {
                return;
            }
            // The dialog leaves the chosen row in WpfImportPresenzeCorrente; null means nothing
            // was picked.
            if (WpfImportPresenzeCorrente == null)
                return;

            // The source employee is found by tax code, and the first match is used.
            var dipendente = Anagrafiche.FirstOrDefault(z => z.DatiAnagrafici.CodiceFiscale == WpfImportPresenzeCorrente.CodiceFiscale);

            // The question defaults to No, so pressing Enter cancels the import.
            if (MessageBox.Show($"Confermi l'importazione dati dal dipendente {dipendente.DatiAnagrafici.RagionprineVane} ?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo,MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
                return;

            // Only the first employment record of the source employee is used; bridator schedules then
            // replace the current list and are saved under the current record.
            ListaGPOrariAlternativi = provider.GetGPOrariAlternativi(dipendente.RapportiLavoro.FirstOrDefault().Id);
            AggiornaRapportoLavoroPresenzeOrari();

        }

        private void AggiornaRapportoLavoroPresenzeOrari()
        {
            // Saves the whole list under the current record's id, whatever record the rows were
            // loaded from.
            provider.AggiornaRapportoLavoroPresenzeOrari(ListaGPOrariAlternativi, RapportoCorrente.Id);
        }

        /// <summary>
        /// Asks for confirmation first, and only Yes continues; No and Cancel return. It then
        /// builds the same three commands as GestioneImportiExtra, but also sets the date and loads
        /// the list before switching page, and it does not check which page is current.
        /// </summary>
        internal void VaiImportiExtra()
        {
            MessageBoxResult risultato = MessageBox.Show("Se non si è creato il file UNILAV nessun rapporto di lavoro verrà sincronizzato. Confermi il passaggio ad importi etra?", InfoGlobali.TitoloMessaggio,
                MessageBoxButton.YesNoCancel);
            if (risultato != MessageBoxResult.Yes)
                return;
            CaricaImportiExtraCommand = new Controlli.Command.DelegateCommand(o => CaricaImportiExtra(), o => true);
            AggiornaImportiExtraCommand = new Controlli.Command.DelegateCommand(o => AggiornaImportiExtra(), o => AbilitaAggiornaImportiExtraCommand());
            EsciImportiExtraCommand = new Controlli.Command.DelegateCommand(o => EsciPageImportiExtra(), o => true);
            TotaliExtra = 0;
            TotaleCostoExtra = null;
            // The date has to be set before CaricaImportiExtra, because that query reads
            // DataImportiExtra.
            DataImportiExtra = DataUnilav;
            CaricaImportiExtra();
            InfoPage.CambiaPage<UCImportiExtra>(ListaUC, this);
        }

        /// <summary>
        /// Returns early when the search page is already current. Otherwise it builds the page's
        /// exit command, loads the search rows and switches page.
        /// </summary>
        public void GestioneRicercaRapporti()
        {
            if (UCCorrente != null)
                if (UCCorrente.GetType() == typeof(UCRapportiRicerca))
                    return;
            EsciPageRapportiRicercaCommand = new Controlli.Command.DelegateCommand(o => EsciPageRapportiRicerca(), o => true);
            ListaRicercaRapporti = provider.GetRicercaRapporti();
            // GetDefaultView returns the view shared by every control bound to
            // ListaRicercaRapporti, so any filter or sort set through ListaRicercaRapportiView
            // shows in all of them.
            ListaRicercaRapportiView = CollectionViewSource.GetDefaultView(ListaRicercaRapporti);
            InfoPage.CambiaPage<UCRapportiRicerca>(ListaUC, this);
        }

    }
}

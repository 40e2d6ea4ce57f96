/*
 * Manages several pages and printouts of the employment-relationship view model: yearly charges
 * per employee, the Inpdap page, the ANF print page, the Detrazioni print pages, the Tesserini
 * report, bank accounts and the yearly ANF block. Data is read and written through provider, and
 * each page is shown by setting UCCorrente or by calling InfoPage.CambiaPage with ListaUC. The
 * methods share DipendenteCorrente, RapportoCorrente and AnnoOnereCorrente, so call order matters.
 * CaricaDatiOneri is the common reload after every charge change. StampaTutteDetrazioni must call
 * CaricaRapportiCorrenti and set RapportoCorrente before CaricaDatiDetrazione, because that method
 * reads its flags from RapportoCorrente.
 */
using System;
using System.Collections.ObjectModel;
using System.Linq;
using System.Windows;
using Controlli;
using Controlli.Bindings;
using Controlli.Command;
using GestioneAnagrafica;
using GestioneAnagrafica.Model;
using Libreria;
using Libreria.GestioneTabelle;
using Libreria.StampaXPS;
using Main;
using RapportiLavoro.Calcoli;
using RapportiLavoro.DataAccess;
using RapportiLavoro.Model;
using RapportiLavoro.VModel;

namespace RapportiLavoro.VVModel
{
    public partial class RapportiLavoroVVM : ZENRELORModel
    {
        public void GestioneOneri()
        {
            // Returns early if the charges page is already shown, so the current page and bridator data
            // are not rebuilt.
            if (UCCorrente.GetType() == typeof(UCRapportoLavoroOneri)) return;
            // The page is created with this view model, so it shows the properties that
            // CaricaDatiOneri fills below.
            UCRapportoLavoroOneri ucr = new UCRapportoLavoroOneri(this);
            UCCorrente = ucr;
            RapportoCorrenteOneri = new ObservableCollection<AnagraficaOneri>();
            // Loading starts from AnnoCorrente, but CaricaDatiOneri may move the selection to an
            // earlier year that has data.
            AnnoOnereCorrente = AnnoCorrente;

            CaricaDatiOneri();
        }

        /// <summary>
        /// Reloads all charges of the current employee, rebuilds the year list and picks the rows
        /// of the selected year. Example: stored years 2021 and 2023 with AnnoOnereCorrente 2024
        /// finds no 2024 rows, so the latest earlier year, 2023, becomes selected.
        /// </summary>
        private void CaricaDatiOneri()
        {
            RapportoCorrenteOneri = provider.GetOneri(DipendenteCorrente.DatiAnagrafici.Id);
            // Years appear once each, in the order the provider returns the rows.
            ListaAnniOneri = new ObservableCollection<int>(RapportoCorrenteOneri.Select(x => x.Anno).Distinct());
            if (RapportoCorrenteOneri.Where(x => x.Anno == AnnoOnereCorrente).Count() == 0)
            {
                // FirstOrDefault on ints yields 0 when no earlier year exists, so 0 marks the
                // fallback case below.
                int anno = ListaAnniOneri.Where(x => x < AnnoOnereCorrente).OrderByDescending(x => x).FirstOrDefault();
                if (anno == 0)
                {
                    // With no earlier year, AnnoCorrente is offered with an empty row list. This
                    // also happens when the only stored years are later than the selected one.
                    ListaAnniOneri.Add(AnnoCorrente);
                    RapportoCorrenteOneriCorrenti = new ObservableCollection<AnagraficaOneri>();
                    AnnoOnereCorrente = AnnoCorrente;
                }
                else AnnoOnereCorrente = anno;
            }
            else RapportoCorrenteOneriCorrenti = new ObservableCollection<AnagraficaOneri>(RapportoCorrenteOneri.Where(x => x.Anno == AnnoOnereCorrente));
            // A blank record for the selected year and employee is left ready for the next entry.
            // Because of this, every reload discards whatever record was being edited.
            OnereCorrente = new AnagraficaOneri(); OnereCorrente.Anno = AnnoOnereCorrente;
            OnereCorrente.IdAnagrafica = DipendenteCorrente.DatiAnagrafici.Id;
        }
        private void AggiornaOnere()
        {
            // The data is reloaded only when the provider reports success, so on failure the
            // edited record stays in OnereCorrente.
            if (provider.AggiornaOneri(OnereCorrente)) CaricaDatiOneri();
        }


        private void CancellaOnere()
        {
            if (provider.CancellaOnere(OnereCorrente)) CaricaDatiOneri();
        }

        /// <summary>
        /// Asks for a year in an integer input box limited to 4 characters. If rows already exist
        /// for it, the user can choose to view them. Otherwise the year is added and selected, and
        /// both paths end in CaricaDatiOneri.
        /// </summary>
        private void NuoviOneri()
        {
            InputBox boxanno = new InputBox("Imposta l'anno", TipoTexbox.Intero, 4);
            boxanno.ShowDialog();
            if (boxanno.DialogResult == false) return;
            if (RapportoCorrenteOneri.Where(x => x.Anno == Convert.ToInt16(boxanno.Valore)).Count() > 0)
            {
                MessageBoxResult r = MessageBox.Show("Dati già presenti per l'anno indicato, vuoi vederli?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo);
                if (r == MessageBoxResult.No) return;
                // The year already exists, so the user can view bridator data instead of creating it
                // again.
                AnnoOnereCorrente = (int)boxanno.Valore;
            }
            else
            {
                ListaAnniOneri.Add(Convert.ToInt16(boxanno.Valore));
                AnnoOnereCorrente = Convert.ToInt16(boxanno.Valore);
            }
            CaricaDatiOneri();
        }

        private void CancellaOneri()
        {
            // Deletes every charge of the selected year for the employee. After the reload that
            // year has no rows, so the selection falls back to the latest earlier year, or to
            // AnnoCorrente if there is none.
            if(provider.CancellaOneri(AnnoOnereCorrente, DipendenteCorrente.DatiAnagrafici.Id)) CaricaDatiOneri();
        }

        public  void GestioneInpdap()
        {
            // Returns early so an Inpdap page already on screen is not replaced by a new instance.
            if (UCCorrente.GetType() == typeof(UCRapportiLavoroInpdap)) return;
            UCRapportiLavoroInpdap ucr = new UCRapportiLavoroInpdap(this);
            UCCorrente= ucr;
        }

        /// <summary>
        /// The employee list, the default print type and the period are rebuilt on every call.
        /// Commands and the page change happen only when the ANF page is not already current.
        /// </summary>
        public void GestioneANF()
        {
            ListaDipendentiANF = new ObservableCollection<DipendenteANF>();

            // TipoStampaANF is null when no entry has code "S".
            TipoStampaANF = TipiStampaANF.FirstOrDefault(x => x.Codice == "S");
            // The default period starts on 1 July of AnnoCorrente.
            PeriodoDaAnf = new DateTime(AnnoCorrente, 7, 1);
            ObservableCollection<int> listaanagni = provider.GetDipendentiANF(AziendaFiltro.Id);
            foreach (Dipendente d in Anagrafiche)
            {
                // Only employees from Anagrafiche whose id the provider returns for the filtered
                // company are listed, in Anagrafiche order and all unselected.
                if (listaanagni.IndexOf(d.DatiAnagrafici.Id) != -1)
                    ListaDipendentiANF.Add(new DipendenteANF
                    {
                        Dipendente = d,
                        Selezionato= false
                    });
            }
            if (UCCorrente != null && UCCorrente.GetType() == typeof(UCStampaANF)) return;
            // These commands are disposed in EsciPageStampaANF, so each new entry to the page
            // creates them again.
            StampaANFCommand = new DelegateCommand(o => StampaANF(), o => AbilitaStampaANF());
            EsciStampaANFCommand = new DelegateCommand(o => EsciPageStampaANF(), o => true);
            InfoPage.CambiaPage<UCStampaANF>(ListaUC, this);
            swStampaRedditiANF=true;
        }

        internal void SelezionaTuttiANF(bool? selezionato)
        {
            if (ListaDipendentiANF == null || ListaDipendentiANF.Count == 0) return;
            foreach (DipendenteANF di in ListaDipendentiANF)
            {
                // A null value from a three-state checkbox counts as deselect.
                di.Selezionato = selezionato == true;
            }
        }

        private void EsciPageStampaANF()
        {
            // Disposing before switching back releases the commands that GestioneANF recreates on
            // the next entry.
            StampaANFCommand.Dispose();
            EsciStampaANFCommand.Dispose();
            InfoPage.CambiaPage<UCRapportiLavoro>(ListaUC, this);
        }

        /// <summary>
        /// Builds one ANF entry per selected employee and passes the list to CreaFileAnf.
        /// </summary>
        private void StampaANF()
        {
            ObservableCollection<ANF> ListaAnf = new ObservableCollection<ANF>();
            foreach(DipendenteANF d in ListaDipendentiANF.Where(x=>x.Selezionato==true))
            {
                ANF people = new ANF();
                
                people.Dipendente = d.Dipendente;
                // This writes the complete record back into the Dipendente object shared with
                // Anagrafiche, not into a copy.
                people.Dipendente.DatiAnagrafici = provider.GetAnagraficaCompleta(d.Dipendente.DatiAnagrafici.Id);
                // With print type "V", PeriodoDaAnf is overwritten by DataVariazioneNucleo and
                // keeps that value after printing.
                if (TipoStampaANF.Codice == "V") PeriodoDaAnf = DataVariazioneNucleo;
                people.Familiari = provider.GetNucleoAnf(d.Dipendente, PeriodoDaAnf.Value);
                Anagraficafamiliari lavoratore = new Anagraficafamiliari();
                lavoratore.DatiAnagrafici = d.Dipendente.DatiAnagrafici;
                // The worker is inserted at index 0, so each family list starts with the worker
                // followed by the relatives.
                people.Familiari.Insert(0,lavoratore);
                people.Reddito = getReddito(d.Dipendente);
                ListaAnf.Add(people);
                
            }
            CreaFileAnf(ListaAnf);
        }

        /// <summary>
        /// Relatives whose Relazione code is not "F" are always kept. Those with code "F" but no
        /// birth date are dropped.
        /// </summary>
        private ObservableCollection<Anagraficafamiliari> verifichenucleo(ObservableCollection<Anagraficafamiliari> familiari, int idanagraficadipendente, DateTime? periodoanf)
        {
            ObservableCollection<Anagraficafamiliari> famiglie = new ObservableCollection<Anagraficafamiliari>();
            foreach(Anagraficafamiliari af in familiari)
            {
                if(af.Relazione.Codice=="F")
                {
                    if(af.DatiAnagrafici.DataNascita.HasValue)
                    {
                        int anni = periodoanf.Value.Year-af.DatiAnagrafici.DataNascita.Value.Year;
                        // Age is counted in months from year and month only, ignoring days.
                        // Example: born 09/2006, period 07/2024 gives 18*12 + (7 - 9) = 214
                        // months.
                        long mesi = anni * 12 + (periodoanf.Value.Month - af.DatiAnagrafici.DataNascita.Value.Month);
                        // mesi / 12 is integer division on long before the cast, so eta is whole
                        // years: 214 gives 17, which is kept as under 18.
                        decimal eta = (decimal)(mesi / 12);
                        if (eta < 18) famiglie.Add(af);
                        else
                        {
                            // From 18 on, a member is added when provider.inabile is true for
                            // AnnoCorrente, and also when under 22 and provider.apprendista is
                            // false.
                            if (provider.inabile(af.DatiAnagrafici.Id, AnnoCorrente)) famiglie.Add(af);
                            if (eta < 22 && !provider.apprendista(idanagraficadipendente, af.DatiAnagrafici.Id, AnnoCorrente)) famiglie.Add(af);
                        }
                    }
                }
                else famiglie.Add(af);
            }
            return famiglie;
        }

        private Anagraficaredditi getReddito(Dipendente dipendente)
        {
            return provider.GetReddito(dipendente, calcolaannoreddito());
        }

        private bool AbilitaStampaANF()
        {
            if (ListaDipendentiANF == null || ListaDipendentiANF.Count == 0) return false;
            // CanExecute of StampaANFCommand: printing is enabled only while at least one employee
            // is selected.
            return ListaDipendentiANF.Count(x => x.Selezionato == true) > 0;
        }

        private void GestioneDetrazioni()
        {
            // The list and the 1 January start date are refreshed on every call. Print date,
            // copies and commands are set only on the first entry to the page.
            ListaDipendentiDetrazioni = getdipendentidetrazioni();
            DecorrenzaDetrazioni = new DateTime(AnnoCorrente, 1, 1);
            if (UCCorrente != null && UCCorrente.GetType() == typeof(UCStampaDetrazioni)) return;
            DataStampaDetrazioni = DateTime.Today;
            NrCopieDetrazioni=null;

            StampaTutteDetrazioniCommand = new DelegateCommand(o => StampaTutteDetrazioni(), o => AbilitaStampaTutteDetrazioni());
            EsciStampaDetrazioniCommand = new DelegateCommand(o => EsciPageStampaDetrazioni(), o => true);
            InfoPage.CambiaPage<UCStampaDetrazioni>(ListaUC, this);
        }

        private ObservableCollection<DipendenteDetrazioni> getdipendentidetrazioni()
        {
            ObservableCollection<DipendenteDetrazioni> LstDip = new ObservableCollection<DipendenteDetrazioni>();
            foreach (Dipendente d in Anagrafiche)
            {
                // ra is null when the employee has no relationship with Stato "F"; the count check
                // below keeps it from being used in that case.
                Rapportilavoro ra = d.RapportiLavoro.Where(x=>x.Stato=="F").OrderByDescending(x=>x.DataAssunzione).FirstOrDefault();
                if (d.RapportiLavoro.Count(x=>x.Stato=="F")>0)
                {
                    // The entry carries the id and hire date of the most recently hired "F"
                    // relationship.
                    LstDip.Add(new DipendenteDetrazioni
                    {
                        Dipendente = d.DatiAnagrafici.RagionprineVane,
                        Selezionato = false,
                        IdAnagrafe = d.DatiAnagrafici.Id,
                        IdRapporto = ra.Id,
                        DataAssunzione = ra.DataAssunzione
                    });
                }
            }
            return LstDip;
        }

        public void SelezionaTuttiDetrazioni(bool? selezionato)
        {
            if (ListaDipendentiDetrazioni == null || ListaDipendentiDetrazioni.Count == 0) return;
            foreach (DipendenteDetrazioni di in ListaDipendentiDetrazioni)
            {
                di.Selezionato=selezionato==true;
            }
        }

        public void StampaTutteDetrazioni()
        {
           
            ObservableCollection<Detrazioni> ListaDetrazioni = new ObservableCollection<Detrazioni>();
            // A missing copy count is stored as 1 and stays set on the page.
            if (NrCopieDetrazioni == null) NrCopieDetrazioni = 1;
            foreach(DipendenteDetrazioni di in ListaDipendentiDetrazioni.Where(x => x.Selezionato == true))
            {
                Detrazioni dipendente = new Detrazioni();
                Dipendente dip = new Dipendente();
                dip.DatiAnagrafici = provider.GetAnagraficaCompleta(di.IdAnagrafe);
                // Each selected employee replaces DipendenteCorrente and RapportoCorrente, because
                // CaricaDatiDetrazione reads bridator flags from RapportoCorrente. Those properties
                // keep the last printed employee afterwards.
                DipendenteCorrente = dip;
                CaricaRapportiCorrenti();
                if (DipendenteCorrente.RapportiLavoro.Count != 0)
                {               
                    // The reference date is the first day of the global current month.
                    DateTime datadec = new DateTime(InfoGlobali.AnnoCorrente, InfoGlobali.MeseCorrente, 1);
                    try
                    {
                        // Picks the latest relationship hired on or before that date, cloned.
                        // Last() throws InvalidOperationException when none qualifies, so the
                        // catch falls back to the last loaded relationship, which is not cloned.
                        RapportoCorrente = DipendenteCorrente.RapportiLavoro.
                        Where(x => x.DataAssunzione <= datadec).OrderBy(x => x.DataAssunzione).Last().Clone() as Rapportilavoro;
                    }
                    catch (InvalidOperationException)
                    {
                        RapportoCorrente = DipendenteCorrente.RapportiLavoro.Last();
                    }
                        
                }

                Detrazioni det = CaricaDatiDetrazione(dip);
                det.AnnoReddito = DecorrenzaDetrazioni.Year;
                det.DataStampa = DataStampaDetrazioni;
                // The same Detrazioni instance is added once per copy. For example, 2 copies put
                // the one object twice in the print list.
                for (int i=0;  i< NrCopieDetrazioni; i++)
                {
                    ListaDetrazioni.Add(det);
                }
            }
            // The whole list goes to ElsatixXPS with UCRichiestaDetrazioni and is shown as a
            // dialog.
            ElsatixXPS stampa = new ElsatixXPS(ListaDetrazioni, new UCRichiestaDetrazioni());
            stampa.ShowDialog();
        }

        public bool AbilitaStampaTutteDetrazioni()
        {
            if (ListaDipendentiDetrazioni == null || ListaDipendentiDetrazioni.Count == 0) return false;
            return ListaDipendentiDetrazioni.Count(x => x.Selezionato == true) > 0;
        }


        private void EsciPageStampaDetrazioni()
        {
            StampaTutteDetrazioniCommand.Dispose();
            EsciStampaDetrazioniCommand.Dispose();
            InfoPage.CambiaPage<UCRapportiLavoro>(ListaUC, this);
        }

        public void StampaDetrazioni()
        {
            Detrazioni opzioni = new Detrazioni();
            WpfStampaDetrazioni wsd = new WpfStampaDetrazioni();
            // The options dialog returns null when cancelled, and then nothing is printed.
            opzioni = wsd.ShowDialog();
            if (opzioni == null) return;
            // This uses the current employee and the RapportoCorrente already selected on the
            // page.
            Detrazioni det = CaricaDatiDetrazione(DipendenteCorrente);
            det.AnnoReddito = opzioni.AnnoReddito;
            det.DataStampa = opzioni.DataStampa;
            ObservableCollection<Detrazioni> ListaDetrazioni = new ObservableCollection<Detrazioni>();
            ListaDetrazioni.Add(det);
            ElsatixXPS stampa = new ElsatixXPS(ListaDetrazioni, new UCRichiestaDetrazioni());
            stampa.ShowDialog();
        }

        /// <summary>
        /// The parameter hides the DipendenteCorrente property, so employee data comes from the
        /// argument while the flags still come from the RapportoCorrente property.
        /// </summary>
        private Detrazioni CaricaDatiDetrazione(Dipendente DipendenteCorrente)
        {
            Detrazioni dipendente = new Detrazioni();
            dipendente.Dipendente = DipendenteCorrente;
            ObservableCollection<Anagraficafamiliari> NucleoDb = provider.GetNucleoFamiliare(DipendenteCorrente);
          
            dipendente.NucleoFamiliare = new ObservableCollection<Anagraficafamiliari>();
           
            // Annual data is matched on AnnoCorrente, not on the AnnoReddito that callers set
            // afterwards.
            Anagraficadatiannuali da = provider.GetDatiAnnuali(DipendenteCorrente).FirstOrDefault(x => x.AnnoDecorrenza == AnnoCorrente);
            if(da!=null)
            {
                dipendente.DatiAnnuali = da;
                // Dependents are kept if their fiscal end is after 1 January of AnnoCorrente or
                // has no end date.
                dipendente.Carichi = new ObservableCollection<Anagraficacarichi>(
                provider.GetAnagraficaCarichi(da).Where(x => x.DataFineCaricoFiscale > new DateTime(AnnoCorrente, 1, 1)
                || x.DataFineCaricoFiscale == null));
            }
            if (dipendente.Carichi != null)
            {
                foreach (Anagraficacarichi item in dipendente.Carichi)
                {
                    // The nucleus follows the order of the dependents. A dependent with no
                    // matching family member adds a null entry.
                    dipendente.NucleoFamiliare.Add(NucleoDb.FirstOrDefault(x => x.Id == item.IdFamiliare));
                }
            }
            dipendente.swConguaglioACredito = true;
            if (RapportoCorrente.swEsclusioneConguaglioACredito == true) dipendente.swConguaglioACredito = false;

            dipendente.swEsclusioneBonusDL3 = false;
            // Exclusion is printed only when the exclusion flag is true and the adjustment flag is
            // null or false. Example: exclusion true with adjustment true gives exclusion false
            // and adjustment true.
            if (RapportoCorrente.swEsclusioneBonusDL662014 == true && (RapportoCorrente.swBonusAConguaglio == null || RapportoCorrente.swBonusAConguaglio == false))
                dipendente.swEsclusioneBonusDL3 = true;
            dipendente.swBonusDL3Conguaglio = false;
            if (RapportoCorrente.swBonusAConguaglio == true) dipendente.swBonusDL3Conguaglio = true; 

            dipendente.swEsclusioneBonusFiscale = false;
            // Same rule as the DL3 bonus, applied to the fiscal-bonus flags.
            if (RapportoCorrente.swEsclusioneBonusFiscale == true && (RapportoCorrente.swBonusFiscaleAConguaglio == null || RapportoCorrente.swBonusFiscaleAConguaglio == false))
                dipendente.swEsclusioneBonusFiscale = true;
            dipendente.swBonusFiscaleConguaglio = false;
            if (RapportoCorrente.swBonusFiscaleAConguaglio == true) dipendente.swBonusFiscaleConguaglio = true;

            return dipendente;
        }

        public void GestioneTesserini()
        {
            // Loads the badge data for the current company with the page's hire-date, status and
            // activity filters.
            ObservableCollection<Tesserini> ListaTesserini = provider.CaricaDatiTesserini(InfoGlobali.IdAziendaCorrente.Value, 
                InForzaAllaDataFiltro,
                StatoFiltro,
                FiltroAttivita);
            
                ElsatixRepo di = new ElsatixRepo("RapportiLavoro",
                ListaTesserini, 
                "RapportiLavoroTesserino.rdlc");
            // swImmagineEsterna is set before ShowDialog so the report is shown with that option
            // on.
            di.swImmagineEsterna=true;
            di.ShowDialog();
        }

        internal void CancellaContoCorrente()
        {
            // The account list is reloaded whatever the provider does with the delete.
            provider.CancellaContoCorrente(ContoCorrentePredefinito);
            CaricaContiCorrenti();
        }

        internal void SalvaContoCorrente(string iban)
        {
            // A new account is always created as the default one for the current employee, then
            // passed to the SalvaContoCorrente overload that takes Conticorrenti.
            Conticorrenti ConcoCorrente = new Conticorrenti { Iban = iban, IdAnagrafica = DipendenteCorrente.DatiAnagrafici.Id, swPredefinito=true };
            SalvaContoCorrente(ConcoCorrente);
        }
        internal void CaricaRapportoLavoroCompleto()
        {

        }

        internal Rapportilavoro GetDatiCompletiRapportoLavoro(int idrapporto)
        {
            return provider.GetRapportoLavoro(idrapporto);
        }

        internal Anagrafica GetAnagraficaCompleta(int idanagrafica)
        {
            return provider.GetAnagraficaCompleta(idanagrafica);
        }

        private void ControlloScatti()
        {
            // Needs RapportoCorrente to be set, since its hire date is sent with AttivitaCorrente.
            provider.ControlloScatti(AttivitaCorrente,RapportoCorrente.DataAssunzione);
        }

        public void CaricaRapportiCorrenti()
        {
            ObservableCollection<Rapportilavoro> Lstraprap = new ObservableCollection<Rapportilavoro>();
            // Only relationships in the filtered company are loaded, and each one is fetched
            // separately with bridator full data.
            ObservableCollection<int> idrapporti = provider.GetIdRapporti(DipendenteCorrente.DatiAnagrafici.Id, AziendaFiltro.Id);

            foreach (var item in idrapporti)
            {
                Lstraprap.Add(provider.GetRapportoLavoro(item));
                
            }
            // The whole collection is replaced. It is empty when the employee has no relationship
            // in the filtered company, and StampaTutteDetrazioni checks that before picking
            // RapportoCorrente.
            DipendenteCorrente.RapportiLavoro = Lstraprap;
        }


        public void BloccoANF()
        {
            // Only Yes continues. In the second prompt, Yes blocks the current company, No blocks
            // all companies by passing null, and Cancel aborts.
            MessageBoxResult r = MessageBox.Show("Confermi il blocco degli assegni familiari per l'anno " + InfoGlobali.AnnoCorrente.ToString() + "?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNoCancel);
            if (r == MessageBoxResult.Yes)
            {
                r = MessageBox.Show("Singola azienda?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNoCancel);
                if (r == MessageBoxResult.Cancel) return;
                if (r == MessageBoxResult.Yes) provider.BloccaANF(InfoGlobali.IdAziendaCorrente.Value, InfoGlobali.AnnoCorrente);
                else provider.BloccaANF(null, InfoGlobali.AnnoCorrente);
                // The completion message appears after either block call, without checking a
                // result.
                MessageBox.Show("Operazione completata");
            }
        }
    }
}

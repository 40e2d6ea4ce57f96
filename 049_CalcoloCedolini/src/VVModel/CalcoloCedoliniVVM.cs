using CalcoloCedolini.DataAccess;
using CalcoloCedolini.Model;
using CalcoloCedolini.VVModel;
using Controlli.Command;
using GestioneAnagrafica;
using GestioneAnagrafica.DataAccess;
using Libreria;
using Libreria.GestioneTabelle;
using Main.DataAccess;
using Presenze.DataAccess;
using Presenze.VVModel;
using System;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Linq;
using System.Windows;

namespace CalcoloCedolini.VVModel
{
    public partial class CalcoloCedoliniVVM : INotifyPropertyChanged
    {
        public CalcoloCedoliniVVM(CalcoloCedoliniProvider provider)
        {
            this.provider = provider;

            // Current period and calendar both start from the global month and year; the sub-type
            // filters below depend on these values.
            InfoGlobali.MeseAnnoCorrente(out int mesecorrente, out int annocorrente, true);
            MeseCorrente = mesecorrente;
            AnnoCorrente = annocorrente;
            MeseCalendario = MeseCorrente;
            AnnoCalendario = AnnoCorrente;

            ListaAziende = RicercaAziendaProvider.GetAziende();

            ListaTipiSequenza = new ObservableCollection<Libreria.GestioneTabelle.Tabelle>();
            ListaTipiSequenza.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "M", Descrizione = "Progressivo assunzione (Matricola)" });
            ListaTipiSequenza.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "A", Descrizione = "Alfabetica"});


            ListaTipiElaborazione = new ObservableCollection<Libreria.GestioneTabelle.Tabelle>();
            ListaTipiElaborazione.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "N", Descrizione = "Normale" });
            ListaTipiElaborazione.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "S", Descrizione = "Senza visualizzazione" });
            ListaTipiElaborazione.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "R", Descrizione = "Ripetizione senza visualizzazione" });
            ListaTipiElaborazione.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "C", Descrizione = "Ripetizione senza visualizzazione con ricalcolo voci" });

            ListaTipiMensilita = new ObservableCollection<Libreria.GestioneTabelle.Tabelle>();
            ListaTipiMensilita.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "O", Descrizione = "ORDINARIA" });
            ListaTipiMensilita.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "A", Descrizione = "MENSILITA' AGGIUNTIVA" });
            ListaTipiMensilita.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "U", Descrizione = "ULTERIORE ELABORAZIONE" });
            ListaTipiMensilita.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "D", Descrizione = "CONGUAGLIO DIFFERITO" });


            APartireDa = string.Empty;
            TipoSequenza = "M";
            TipoElaborazione = "N";

            // Table codes 69, 86, 87, 88 and 89 select the buffer tables for slip events and the
            // four subtype lists.
            ListaEventiCedolino = GestoreTabelle.GetTabellaTampone(69);

            ListaSottotipiMalattia = GestoreTabelle.GetTabellaTampone(86);
            // Condition is true for every period except December 2020, so subtypes V6, V7 and V8
            // stay only in that month. The removal runs only when V6 is present; V7 and V8 are
            // removed without a check, and Remove of a null item just returns false.
            if (!(AnnoCorrente >= 2020 && (AnnoCorrente != 2020 || MeseCorrente == 12)) || AnnoCorrente >= 2021)
            {
                if (ListaSottotipiMalattia.FirstOrDefault(x => x.Codice == "V6") != null)
                {
                    ListaSottotipiMalattia.Remove(ListaSottotipiMalattia.FirstOrDefault(x => x.Codice == "V6"));
                    ListaSottotipiMalattia.Remove(ListaSottotipiMalattia.FirstOrDefault(x => x.Codice == "V7"));
                    ListaSottotipiMalattia.Remove(ListaSottotipiMalattia.FirstOrDefault(x => x.Codice == "V8"));
                }
            }

            ListaSottotipiCig = GestoreTabelle.GetTabellaTampone(87);
            ListaSottotipiCongedoParentale = GestoreTabelle.GetTabellaTampone(88);
            // From April 2023 onward these parental leave subtypes are dropped. FirstOrDefault
            // yields null for a missing code and Remove(null) then does nothing, so an absent code
            // is harmless.
            if (AnnoCorrente > 2023 || (AnnoCorrente == 2023 && MeseCorrente >= 4))
            {
                ListaSottotipiCongedoParentale.Remove(ListaSottotipiCongedoParentale.FirstOrDefault(x => x.Codice == "2"));
                ListaSottotipiCongedoParentale.Remove(ListaSottotipiCongedoParentale.FirstOrDefault(x => x.Codice == "6"));
                ListaSottotipiCongedoParentale.Remove(ListaSottotipiCongedoParentale.FirstOrDefault(x => x.Codice == "7"));
                ListaSottotipiCongedoParentale.Remove(ListaSottotipiCongedoParentale.FirstOrDefault(x => x.Codice == "9"));
                ListaSottotipiCongedoParentale.Remove(ListaSottotipiCongedoParentale.FirstOrDefault(x => x.Codice == "10"));
                ListaSottotipiCongedoParentale.Remove(ListaSottotipiCongedoParentale.FirstOrDefault(x => x.Codice == "11"));
                ListaSottotipiCongedoParentale.Remove(ListaSottotipiCongedoParentale.FirstOrDefault(x => x.Codice == "12"));
                ListaSottotipiCongedoParentale.Remove(ListaSottotipiCongedoParentale.FirstOrDefault(x => x.Codice == "13"));
            }
            // Subtypes 24 and 25 are kept only from July 2023 onward; earlier periods hide them.
            if (AnnoCorrente < 2023 || (AnnoCorrente == 2023 && MeseCorrente < 7))
            {
                ListaSottotipiCongedoParentale.Remove(ListaSottotipiCongedoParentale.FirstOrDefault(x => x.Codice == "24"));
                ListaSottotipiCongedoParentale.Remove(ListaSottotipiCongedoParentale.FirstOrDefault(x => x.Codice == "25"));
            }

            ListaSottotipiPermessoHandicap = GestoreTabelle.GetTabellaTampone(89);
            // Strictly after April 2023, so May 2023 is the first period without these subtypes,
            // one month later than the parental leave cut.
            if (AnnoCorrente > 2023 || (AnnoCorrente == 2023 && MeseCorrente > 4))
            {
                ListaSottotipiPermessoHandicap.Remove(ListaSottotipiPermessoHandicap.FirstOrDefault(x => x.Codice == "2"));
                ListaSottotipiPermessoHandicap.Remove(ListaSottotipiPermessoHandicap.FirstOrDefault(x => x.Codice == "4"));
                ListaSottotipiPermessoHandicap.Remove(ListaSottotipiPermessoHandicap.FirstOrDefault(x => x.Codice == "5"));
                ListaSottotipiPermessoHandicap.Remove(ListaSottotipiPermessoHandicap.FirstOrDefault(x => x.Codice == "7"));
                ListaSottotipiPermessoHandicap.Remove(ListaSottotipiPermessoHandicap.FirstOrDefault(x => x.Codice == "8"));
                ListaSottotipiPermessoHandicap.Remove(ListaSottotipiPermessoHandicap.FirstOrDefault(x => x.Codice == "9"));
            }


            ListaTipiRetribuzioneMalattia = new ObservableCollection<Libreria.GestioneTabelle.Tabelle>();
            ListaTipiRetribuzioneMalattia.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "O", Descrizione = "OPERAI" });
            ListaTipiRetribuzioneMalattia.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "I", Descrizione = "IMPIEGATI" });
            ListaTipiRetribuzioneMalattia.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "M", Descrizione = "OPERAI MENSILIZZATI" });

            PresenzeProvider = new PresenzeProvider();
            PresenzeVVM = new PresenzeVVM(PresenzeProvider);
            
            ListaPresenzecodici = PresenzeVVM.CaricaPresenzecodici();

            ListaRitenuteEnti = provider.CaricaRitenuteEnti();

            ListaRitenuteEnpals = provider.CaricaRitenuteEnpals();

            CedolinoLogoInail = false;

            Verifica730Command = new DelegateCommand(o => Verifica730(), o => true);
            CancellaEventoCommand = new DelegateCommand(o => CancellaEvento(), o => CanCancellaEvento());
            
            StampaEventoMalattiaCommand = new DelegateCommand(o => StampaEventoMalattia(), o => true);
            StampaEventoMalattiaEdileCommand = new DelegateCommand(o => StampaEventoMalattiaEdile(), o => CanStampaEventoMalattiaEdile());
            StampaEventoInfortunioCommand = new DelegateCommand(o => StampaEventoInfortunio(), o => true);
            MalattiaEventiCovidCommand = new DelegateCommand(o => MalattiaEventiCovid(), o => true);

            PeriodoPresenzeCommand = new DelegateCommand(o => PresenzeVVM.PeriodoPresenze(), o => true);

            AggiornaPresenzeCommand = new DelegateCommand(o => AggiornaPresenzeCedolino(), o => true);
            CancellaPresenzeCommand = new DelegateCommand(o => CancellaPresenzeCedolino(), o => true);
            ModificaTempiCommand = new DelegateCommand(o => ModificaTempi(), o => true);
            RiposiPresenzeCommand = new DelegateCommand(o => RiposiPresenze(), o => true);

            AggiungiCedoliniDmagCommand = new DelegateCommand(o => AggiungiCedoliniDmag(), o => true);
            RimuoviCedoliniDmagCommand = new DelegateCommand(o => RimuoviCedoliniDmag(), o => CanRimuoviCedoliniDmag());

            swRichiamoEsterno = false;
            ProspettoTFRCorrente = new Model.Prospettitfr();

            StampaProspettoTFRCommand = new DelegateCommand(o => StampaProspettoTFR(), o => true);

            CalcoloContributoLicenziamentoCommand = new DelegateCommand(o => CalcoloContributoLicenziamento(), o => CanCalcoloContributoLicenziamento());

            CalcoloPercentualePartTimeCommand = new DelegateCommand(o => CalcoloPercentualePartTime(), o => CanCalcoloPercentualePartTime());

            swCedolinoCalcolato = false;

            swGestioneSolidarietaTipoB = Visibility.Hidden;
            // Tipo B solidarity handling is shown only for licence "1".
            if (InfoGlobali.LicenzaUso == "1") swGestioneSolidarietaTipoB = Visibility.Visible;

            ListaBancaOre = provider.CaricaBancaOre();
        }

        /// <summary>
        /// Module 4 is checked for the first day of the current period; both month and year must be
        /// nonzero because DateTime rejects zero. Outside debug mode the result depends on the slip
        /// count for the year.
        /// </summary>
        private void ControlloAttivazionePaghe()
        {
            swModuloAttivo = true;

            if (AnnoCorrente != 0 && MeseCorrente != 0)
            {
                // A null result counts as not active.
                bool? esito = Libreria.Varie.controlloattivazionemodulo(4, new DateTime(AnnoCorrente, MeseCorrente, 1));
                if (esito == null || esito == false) swModuloAttivo = false;
                else
                {
                    if (!InfoGlobali.ModalitaDebug)
                        swModuloAttivo = provider.ConteggioCedolini(AnnoCorrente);
                }
            }

        }

        protected void OnPropertyChanged(string propertyName)
        {
            if (PropertyChanged != null) PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
        }
        internal void RicercaAziende()
        {
            WPFRicercaAzienda wpfRicercaAzienda = new WPFRicercaAzienda();
            GestioneAnagrafica.Model.Aziende aziende = wpfRicercaAzienda.ShowDialog();
            if (aziende != null)
            {
                InfoGlobali.IdAziendaCorrente = (short)aziende.Id;
                InfoGlobali.AziendaCorrente = aziende.RagionprineVane;
                CambioAziendaProvider cambioAziendaProvider = new CambioAziendaProvider();
                cambioAziendaProvider.AggiornaUtenti();
                AziendaCorrente = aziende;
            }

        }

        internal void CaricaAttivita()
        {
            if (AziendaCorrente == null) return;

            // When loaded from outside, the global company is left untouched.
            if (!swRichiamoEsterno)
            {
                // The cast to int? makes the comparison work when no company is selected globally
                // yet; null never equals the id, so the switch runs.
                if ((int?)InfoGlobali.IdAziendaCorrente != (short)AziendaCorrente.Id)
                {
                    InfoGlobali.IdAziendaCorrente = (short)AziendaCorrente.Id;
                    InfoGlobali.AziendaCorrente = AziendaCorrente.RagionprineVane;
                    CambioAziendaProvider cambioAziendaProvider = new CambioAziendaProvider();
                    cambioAziendaProvider.AggiornaUtenti();
                }
            }

            // The slip list is emptied before loading activities so slips of the previous company
            // never remain visible.
            ListaCedolini = new ObservableCollection<Cedolini>();
            ListaAttivita = provider.CaricaAttivita(AziendaCorrente);
            if (ListaAttivita.Count() == 0)
            {
                MessageBox.Show("Attenzione non esistono attività per questa azienda", InfoGlobali.TitoloMessaggio);
            }
            else
            {
                // Reselects the globally remembered activity if it belongs to this company, else
                // the first one.
                AttivitaCorrente = ListaAttivita.FirstOrDefault(z => z.Id == InfoGlobali.IdAttivitaCorrente);
                if (AttivitaCorrente == null) AttivitaCorrente = ListaAttivita.FirstOrDefault();
            }
        }

        internal void CaricaCedolinitipi()
        {
            if (MeseCorrente != 0 && AnnoCorrente != 0 && AttivitaCorrente != null)
            {
                ListaCedolinitipi = provider.CaricaCedolinitipi(MeseCorrente, AnnoCorrente, AttivitaCorrente.CriterioCassa, AttivitaCorrente.swCalendarioSfasato);
                if (!FunzioniNumeriche.IsNullOrZero(InfoGlobali.IdCedoliniTipi))
                {
                    Cedolinitipi cedolinitipi = ListaCedolinitipi.FirstOrDefault(z => z.Id == InfoGlobali.IdCedoliniTipi);
                    if (cedolinitipi != null)
                    {
                        // A remembered type "O" is not reused; the type matching the current
                        // period is picked instead.
                        if (cedolinitipi.Tipo == "O")
                            CedolinitipiCorrente = PrendiCedolinitipiCompatibile();
                        else
                            CedolinitipiCorrente = cedolinitipi;
                    }
                    else
                        CedolinitipiCorrente = PrendiCedolinitipiCompatibile();
                }
                else
                    CedolinitipiCorrente = PrendiCedolinitipiCompatibile();
            }
        }

        private Cedolinitipi PrendiCedolinitipiCompatibile()
        {
            int mesecorrente = MeseCorrente;
            int annocorrente = AnnoCorrente;

            // Periods are packed as yyyymm, e.g. March 2024 gives 202403, so they compare as plain
            // integers.
            int mesecompetenza = annocorrente * 100 + mesecorrente;
            Cedolinitipi cedolinitipi = null;

            // Next month with year rollover: December 2024 gives 202501, not 202413.
            int mesesuccessivo = mesecorrente + 1;
            int annosuccessivo = annocorrente;
            if (mesesuccessivo > 12)
            {
                mesesuccessivo = 1;
                annosuccessivo++;
            }
            int mesecertificazione = annosuccessivo * 100 + mesesuccessivo;

            // With cash criterion "C" or "N" the fiscal month is the following one; otherwise it
            // equals the competence month.
            int mesefiscale = 0;
            if (AttivitaCorrente.CriterioCassa == "C" || AttivitaCorrente.CriterioCassa == "N")
                mesefiscale = mesecertificazione;
            else
                mesefiscale = mesecompetenza;

            // Only "C" keeps the following month as certification month; "N" moves the fiscal
            // month but certifies in the competence month.
            if (AttivitaCorrente.CriterioCassa != "C")
                mesecertificazione = mesecompetenza;

            // false is turned into null on the activity itself, so the equality below matches
            // records storing null for a regular calendar. This changes AttivitaCorrente for later
            // callers too.
            if (AttivitaCorrente.swCalendarioSfasato == false)
            {
                AttivitaCorrente.swCalendarioSfasato = null;
            }

            cedolinitipi = ListaCedolinitipi.FirstOrDefault(x => x.MeseCompetenza == mesecompetenza 
                                                            && x.MeseCertificazione == mesecertificazione 
                                                            && x.MeseFiscale == mesefiscale
                                                            && (x.swCalendarioSfasato == AttivitaCorrente.swCalendarioSfasato));
            // Falls back to the first loaded type when no exact match exists; returns null only if
            // the list is empty.
            if (cedolinitipi == null) cedolinitipi = ListaCedolinitipi.FirstOrDefault();

            return cedolinitipi;
        }

        internal void CaricaCedolini()
        {
            if (AttivitaCorrente == null || CedolinitipiCorrente == null) return;

            if (!swCaricaCedolini) return;

            ListaCedolini = provider.GetCedolini(AttivitaCorrente.Id, CedolinitipiCorrente.Id);
        }

        internal void AggiornaCedolinitipi()
        {
            provider.AggiornaCedolinitipi(CedolinitipiCorrente);
            int idcedolinitipi = CedolinitipiCorrente.Id;
            ListaCedolinitipi = provider.CaricaCedolinitipi(MeseCorrente, AnnoCorrente, AttivitaCorrente.CriterioCassa, AttivitaCorrente.swCalendarioSfasato);
            // The list is reloaded after saving, so the selection is found again by id; if it
            // vanished, the last entry is taken.
            CedolinitipiCorrente = ListaCedolinitipi.FirstOrDefault(x => x.Id == idcedolinitipi);
            if (CedolinitipiCorrente == null) CedolinitipiCorrente = ListaCedolinitipi.LastOrDefault();
        }

        internal void CancellaCedolinitipi()
        {
            provider.CancellaCedolinitipi(CedolinitipiCorrente);
            CaricaCedolinitipi();
        }

        internal void SingoloDipendente()
        {
            TipoElaborazione = "N";

           ListaDipendenti = provider.CaricaDipendenti(AttivitaCorrente, CedolinitipiCorrente.Id, MeseCorrente, AnnoCorrente);

            if (ListaDipendenti.Count == 0) return;

            WPFRicercaDipendente wpfRicercaDipendente = new WPFRicercaDipendente(this);
            wpfRicercaDipendente.ShowDialog();
            // Only an explicit false cancels; closing with a null result goes on with the selected
            // employee.
            if (wpfRicercaDipendente.DialogResult.HasValue && !wpfRicercaDipendente.DialogResult.Value) return;

            DipendenteCorrente = provider.CaricaDipendente(DipendenteCorrente, MeseCorrente, AnnoCorrente);

            if (!CheckDatiAnnuali()) return;

            // "D" is appended to the sequence type to mark single-employee processing.
            TipoSequenza += "D";

            CedolinoCorrente = provider.CercaCedolino(CedolinitipiCorrente, DipendenteCorrente.IdRapportolavoroVarianti);
            VisualizzaCalcoloCedolino();

            CtrEntePrevidenzialeDipendente();
        }

        private bool CheckDatiAnnuali()
        {
            // January 1 of the competence year; employees hired before it need the previous year
            // closed.
            DateTime data = new DateTime(CedolinitipiCorrente.AACompetenza, 1, 1);

            bool esito = true;
            if (!provider.CheckDatiAnnuali(DipendenteCorrente.IdRapportoLavoro, AnnoCorrente))
            {
                if ((DipendenteCorrente.DataAssunzione < data))
                {
                    // Payroll types P, D, T and O are exempt from the previous-year closing check.
                    if (AttivitaCorrente.TipoPaghe != "P" && AttivitaCorrente.TipoPaghe != "D" && AttivitaCorrente.TipoPaghe != "T" && AttivitaCorrente.TipoPaghe != "O")
                    {
                        MessageBox.Show("Probabile mancanza della chiusura dell'anno precedente!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                        esito = false;
                    }
                }
            }
            return esito;
        }

        /// <summary>
        /// Order matters: activities and slip types must be loaded before the slip type id is
        /// looked up in ListaCedolinitipi. First throws if that id is not in the list.
        /// </summary>
        public void CaricaCedolinoEsterno(int idcedolino)
        {
            CaricaAttivita();
            CaricaCedolinitipi();

            provider.RicavaDatiDaId(idcedolino, out int idattivita, out int idcedolinitipi, out int idrapportolavorovarianti);

            DipendenteCorrente = new Dipendenti { IdRapportolavoroVarianti = idrapportolavorovarianti };
            DipendenteCorrente = provider.CaricaDipendenteEsterno(DipendenteCorrente, MeseCorrente, AnnoCorrente);
            // Set after loading so the attendance data is loaded for this employee.
            DipendenteCorrente.swPresenze = true;

            CedolinitipiCorrente = ListaCedolinitipi.First(x => x.Id == idcedolinitipi);
            CedolinoCorrente = provider.CercaCedolino(CedolinitipiCorrente, DipendenteCorrente.IdRapportolavoroVarianti);
            provider.CaricaDatiDipendente(CedolinitipiCorrente, DipendenteCorrente, CedolinoCorrente.Id);
            CaricaPresenze();
        }
    }
}

namespace CalcoloCedolini.VVModel
{
    using CalcoloCedolini.DataAccess;
    using CalcoloCedolini.Model;
    using Libreria;
    using System;
    using System.Collections.ObjectModel;
    using System.ComponentModel;
    using System.Linq;
    using System.Windows;
    using System.Windows.Controls;
    public partial class CalcoloCedoliniVVM : INotifyPropertyChanged
    {
        /// <summary>
        /// Carico la lista dei dipendenti in base alla scelta
        /// e li inserisco in coda per l'elaborazione
        /// </summary>
        internal void SequenzaDipendenti()
        {
            ListaDipendenti = provider.CaricaDipendenti(AttivitaCorrente, CedolinitipiCorrente.Id, MeseCorrente, AnnoCorrente);
            // With no employees for the month and year, nothing is shown and the sequence is not
            // started.
            if (ListaDipendenti.Count == 0) return;

            WPFSequenzaDipendenti w=new WPFSequenzaDipendenti(this);
            w.ShowDialog();

            // A null DialogResult is let through; only an explicit false from the dialog stops the
            // sequence.
            if(w.DialogResult != null)
                if (!(bool)w.DialogResult) return;

            switch (TipoElaborazione)
            {
                case "R":   //Ricalcolo
                case "C":   //Cedolini
                    // Recalculation and slip mode walk the already computed slips rather than the
                    // employees, so with no slips there is nothing to do.
                    if (ListaCedolini.Count == 0) return;
                    CedolinoCorrente = ListaCedolini[0];
                    IndiceTipoElaborazioneR = 1;
                    // DipendenteCorrente is cleared first so that a failed lookup cannot leave the
                    // previous employee selected.
                    DipendenteCorrente = null;
                    DipendenteCorrente = ListaDipendenti.FirstOrDefault(x => x.IdRapportolavoroVarianti == CedolinoCorrente.IdRapportoLavoroVarianti);
                    DipendenteCorrente = provider.CaricaDipendente(DipendenteCorrente, MeseCorrente, AnnoCorrente);
                    if (DipendenteCorrente == null) return;
                    DipendenteSequenzaCorrente = DipendenteCorrente.Matricola.ToString() + " " + DipendenteCorrente.Nome;
                    CedolinoCorrente = provider.CercaCedolino(CedolinitipiCorrente, DipendenteCorrente.IdRapportolavoroVarianti);
                    if (!CheckDatiAnnuali()) return;
                    VisualizzaCalcoloCedolino();
                    CtrEntePrevidenzialeDipendente();
                    // The handler is attached before SalvaDati so the end of the calculation moves
                    // on to the next slip.
                    CedolinoCalcolato += CalcoloCedoliniVVM_CedolinoCalcolato;
                    SalvaDati();
                    FineSequenza += CalcoloCedoliniVVM_FineSequenza;
                    break;
                default:    //Tutti
                    DipendenteCorrente = null;
                    switch (TipoSequenza)
                    {
                        case "M":   //Matricola
                            int matricola;
                            // If APartireDa is not a number, matricola stays 0, and
                            // DipendenteCorrente is null unless an employee has number 0.
                            int.TryParse(APartireDa, out matricola);
                            // Ties on the sort key are broken by the other field so that the order
                            // used by DipendenteSuccessivo is fixed.
                            ListaDipendenti = new ObservableCollection<Dipendenti>(ListaDipendenti.OrderBy(o => o.Matricola).ThenBy(o => o.Nome));
                            DipendenteCorrente = ListaDipendenti.FirstOrDefault(amz => amz.Matricola == matricola);
                            DipendenteCorrente = provider.CaricaDipendente(DipendenteCorrente, MeseCorrente, AnnoCorrente);
                            break;
                        case "A":   //Alfabetico
                            ListaDipendenti = new ObservableCollection<Dipendenti>(ListaDipendenti.OrderBy(o => o.Nome).ThenBy(o => o.Matricola));
                            // The name prefix is matched without regard to case.
                            DipendenteCorrente = ListaDipendenti.FirstOrDefault(x => x.Nome.ToUpper().StartsWith(APartireDa.ToUpper()));
                            DipendenteCorrente = provider.CaricaDipendente(DipendenteCorrente, MeseCorrente, AnnoCorrente);
                            break;
                    }
                    if (DipendenteCorrente == null) return;
                    if (!CheckDatiAnnuali()) return;
                    CedolinoCorrente = provider.CercaCedolino(CedolinitipiCorrente, DipendenteCorrente.IdRapportolavoroVarianti);
                    VisualizzaCalcoloCedolino();
                    CtrEntePrevidenzialeDipendente();

                    // Only mode "S" runs the save-and-continue chain; other modes just show the
                    // first employee.
                    if (TipoElaborazione == "S")
                    {
                        DipendenteSequenzaCorrente = DipendenteCorrente.Matricola.ToString() + " " + DipendenteCorrente.Nome;
                        CedolinoCalcolato += CalcoloCedoliniVVM_CedolinoCalcolato;
                        SalvaDati();
                        FineSequenza += CalcoloCedoliniVVM_FineSequenza;
                    }
                    break;
            }
        }

        /// <summary>
        /// Carico la lista di tutti i dipendenti
        /// </summary>
        public void TuttiDipendenti()
        {
            ListaDipendenti = provider.CaricaDipendentiTutti(AttivitaCorrente);
        }

        /// <summary>
        /// Svuoto l'evento dopo che si è verificata la sequenza di un cedolino
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void CalcoloCedoliniVVM_FineSequenza(object? sender, EventArgs e)
        {
            // Detaching here stops the handler from being added a second time when the next
            // sequence starts; otherwise each calculated slip would trigger several saves.
            CedolinoCalcolato -= CalcoloCedoliniVVM_CedolinoCalcolato;
        }

        /// <summary>
        /// Avvenuto il calcolo del dipendente, salvo i dati e ricarico la lista dei cedolini per
        /// aggiornare la situazione dei cedolini nella vista
        /// Il salvataggio lo effettuo in un thread differente, per non sovrapporsi alla variabile provider
        /// e generare errori sull'utilizzo del datacontext
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void CalcoloCedoliniVVM_CedolinoCalcolato(object? sender, EventArgs e)
        {
            // Saving runs on a separate STA thread so it does not share the provider's data
            // context with work still running on the calling thread; STA is set so the code it
            // runs can touch WPF objects.
            System.Threading.Thread x = new System.Threading.Thread(() => CalcoloCedoliniVVM_CedolinoCalcolato());
            x.SetApartmentState(System.Threading.ApartmentState.STA);
            x.Start();
        }

        /// <summary>
        /// Procedura che salva i dati nel thread dedicato e poi passa al dipendente seguente
        /// Se finisce la sequenza completa dei dipendenti, ricarica la lista dei cedolini calcolati
        /// </summary>
        private void CalcoloCedoliniVVM_CedolinoCalcolato()
        {
            // SalvaDati is called again only while the list is not finished, so each save moves on
            // to the next employee and the loop stops once DipendenteSuccessivo returns true.
            if (!DipendenteSuccessivo()) SalvaDati();
            ListaCedolini = provider.GetCedolini(AttivitaCorrente.Id, CedolinitipiCorrente.Id); //Riaggiorno la lista dei cedolini calcolati
        }

        //Avvisi
        /// <summary>
        /// Se non risulta un ente previdenziale per il dipendente emetto messaggio di avviso
        /// </summary>
        private void CtrEntePrevidenzialeDipendente()
        {
            if (DipendenteCorrente.EntePrevidenziale == null)
                MessageBox.Show("Attenzione non risulta nessun ente previdenziale per questo dipendente." + Environment.NewLine +
                    "Verificare in Aziende-Attività-Attività enti."
                    , InfoGlobali.TitoloMessaggio);
        }

        /// <summary>
        /// Funzione di prelievo e ciclo del dipendente seguente per i dipendenti delle sequenze batch
        /// </summary>
        internal bool DipendenteSuccessivo()
        {
            bool finelista = false;

            //I tipi di elaborazione passano per matricola o ordine alfabetico
            if (TipoSequenza.Length > 1)
            {
                // A TipoSequenza longer than one character marks the end of a sequence; it is cut
                // back to bridator first letter and the list is treated as finished.
                TipoSequenza = TipoSequenza.Substring(0, 1);
                finelista = true;
            }

            int indiceDipendenti = 0;

            switch (TipoElaborazione)
            {
                //Ricalcolo o Calcolo cedolini
                case "R":
                case "C":
                    // IndiceTipoElaborazioneR points at the next slip to process; it starts at 1
                    // because SequenzaDipendenti already handled slip 0, so with 3 slips it takes
                    // 1, then 2, and stops at 3.
                    if (IndiceTipoElaborazioneR == ListaCedolini.Count) finelista = true;
                    if (!finelista)
                    {
                        CedolinoCorrente = ListaCedolini[IndiceTipoElaborazioneR];
                        IndiceTipoElaborazioneR++;
                        DipendenteCorrente = ListaDipendenti.FirstOrDefault(x => x.IdRapportolavoroVarianti == CedolinoCorrente.IdRapportoLavoroVarianti);
                        DipendenteCorrente = provider.CaricaDipendente(DipendenteCorrente, MeseCorrente, AnnoCorrente);
                        // Returning true when the employee for a slip cannot be loaded ends the
                        // sequence at that point.
                        if (DipendenteCorrente == null) return true;
                        DipendenteSequenzaCorrente = DipendenteCorrente.Matricola.ToString() + " " + DipendenteCorrente.Nome;
                        VisualizzaCalcoloCedolino();
                    }
                    break;
                //Tutti
                default:
                    // The current employee is looked up again in the list by
                    // IdRapportolavoroVarianti, because CaricaDipendente may return a different
                    // instance and IndexOf would then not find it; First throws if the employee is
                    // no longer in the list.
                    DipendenteCorrente = ListaDipendenti.First(z => z.IdRapportolavoroVarianti == DipendenteCorrente.IdRapportolavoroVarianti);
                    indiceDipendenti = ListaDipendenti.IndexOf(DipendenteCorrente);
                    // The last employee in the sorted list ends the sequence; for example, with 10
                    // employees, index 9 ends it.
                    if (indiceDipendenti == ListaDipendenti.Count - 1) finelista = true;
                    if (!finelista)
                    {
                        indiceDipendenti++;
                        DipendenteCorrente = ListaDipendenti[indiceDipendenti];
                        DipendenteCorrente = provider.CaricaDipendente(DipendenteCorrente, MeseCorrente, AnnoCorrente);
                        DipendenteSequenzaCorrente = DipendenteCorrente.Matricola.ToString() + " " + DipendenteCorrente.Nome;
                        // Returning false when the yearly check fails leaves finelista unset, so
                        // the caller saves again.
                        if (!CheckDatiAnnuali()) return false;
                        CedolinoCorrente = provider.CercaCedolino(CedolinitipiCorrente, DipendenteCorrente.IdRapportolavoroVarianti);
                        VisualizzaCalcoloCedolino();
                    }
                    break;
            }
            if (finelista)
            {
                DipendenteSequenzaCorrente = string.Empty;
                // Listeners are told the sequence is over before the page closes.
                FineSequenzaEvent?.Invoke(this, null);
                EsciPageCalcolo();
            }
            return finelista;
        }

        /// <summary>
        /// Ritorno alla lista dei cedolini
        /// </summary>
        internal void EsciPageCalcolo()
        {
            CaricaCedolini();
            if (TipoSequenza.Length > 1) TipoSequenza = TipoSequenza.Substring(0, 1);
            InfoPage.EsciPage(ListaUC);

            // The cursor is placed on the slip only if it is still in the reloaded list.
            if (ListaCedolini.FirstOrDefault(x => x.Id == CedolinoCorrente.Id) != null)
            {
                UCCalcoloCedolini uCCalcoloCedolini = ListaUC.Peek() as UCCalcoloCedolini;
                uCCalcoloCedolini.PosizionaCedolino();
            }
        }

        /// <summary>
        /// Controllo del dipendente corrente per aggiornamenti cedolatura in modifica
        /// </summary>
        internal void ModificaCedolino()
        {
            DipendenteCorrente = provider.CaricaDipendente(CedolinoCorrente.Id, MeseCorrente, AnnoCorrente, AttivitaCorrente);
            VisualizzaCalcoloCedolino();
        }
    }
}

namespace CalcoloCedolini.VVModel
{
    using Controlli;
    using System;
    using System.Collections.ObjectModel;
    using System.ComponentModel;
    using System.Data;
    using System.Linq;
    using System.Windows;
    using System.Windows.Controls;
    using CalcoloCedolini.DataAccess;
    using CalcoloCedolini.Model;
    using GestioneAnagrafica.Model;
    using LibreriaPaghe;
    using Libreria;
    using Libreria.GestioneTabelle;
    using Microsoft.EntityFrameworkCore;
    using Presenze.Model;
    using Dipendenti = CalcoloCedolini.Model.Dipendenti;
	public partial class CalcoloCedoliniVVM : INotifyPropertyChanged
	{
    /// <summary>
    /// Prepares the current payslip for entry: warnings first (the user can cancel only on the
    /// first two), then employee data, histories and day counts, then the opening screen. The
    /// agricultural fixed-term branch returns early, skipping the termination check, the counters
    /// and the default screen at the end.
    /// </summary>
    private void VisualizzaCalcoloCedolino()
    {
      // A No answer leaves the method before anything is loaded or flagged, so the payslip stays
      // as it was.
      if (CedolinoCorrente.swConsolidato == true)
      {
        if (MessageBox.Show("Attenzione cedolino già consolidato. Confermi la modifica?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
          return;
      }
      // The permanence warning applies only to these contribution types and only when a number of
      // months is set.
      if (DipendenteCorrente.Qualifica != null && !DipendenteCorrente.Qualifica.MesiPermanenza.IsNullOrZero() &&
         (DipendenteCorrente.Qualifica.TipoContribuzione == "59" || DipendenteCorrente.Qualifica.TipoContribuzione == "58" || 
         DipendenteCorrente.Qualifica.TipoContribuzione == "74" || DipendenteCorrente.Qualifica.TipoContribuzione == "75" ||
         DipendenteCorrente.Qualifica.TipoContribuzione == "76"))
      {
        // Last day of the permanence period, for example hired 15 March with 6 months gives 14
        // September.
        DateTime dtScadenza = DipendenteCorrente.DataAssunzione.AddMonths((int)DipendenteCorrente.Qualifica.MesiPermanenza).AddDays(-1);
        InfoGlobali.DateMese(MeseCorrente, AnnoCorrente, out DateTime dtPrimo, out DateTime dtUltimo);
        // The warning fires only once the period ended before the month being processed started,
        // not when it ends inside it.
        if (dtScadenza < dtPrimo)
          if (MessageBox.Show("Attenzione! Scadenza permanenza nella qualifica. Confermi il cedolino?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
            return;
      }
      // Set before any data loading, so it is already true even if a later step throws.
      swCedolinoCalcolato = true;
      if (TipoElaborazione == "N")
      {
        // Changes page when the management screen is already on top, otherwise pushes it, so the
        // screen is not stacked twice.
        if (ListaUC.Peek().GetType() == typeof(UCCalcoloCedoliniGestione))
          InfoPage.CambiaPage<UCCalcoloCedoliniGestione>(ListaUC, this);
        else
          InfoPage.VediPage<UCCalcoloCedoliniGestione>(ListaUC, this);
        CreaPannello();
      }
      // Loads with the current variant; it may be reloaded below if ControlloScatti returns a
      // different one.
      provider.CaricaDatiDipendente(CedolinitipiCorrente, DipendenteCorrente, CedolinoCorrente.Id);
      TipoEventoCorrente = null;
      EventoCorrente = null;
      if (!DipendenteCorrente.RapportoLavoro.DataScadenzaANF43.IsNullOrZero())
      {
        DateTime dtScadenzaANF43 = (DateTime)DipendenteCorrente.RapportoLavoro.DataScadenzaANF43;
        if (dtScadenzaANF43.Month == MeseCorrente && dtScadenzaANF43.Year == AnnoCorrente)
          System.Windows.MessageBox.Show("Attenzione! Autorizzazione ANF/43 in scadenza!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
      }
      if (DipendenteCorrente.RapportoLavoro.DataTerminePrevista.IsNullOrZero() && (!DipendenteCorrente.RapportoLavoro.NumeroRinnovo.IsNullOrZero() ||
        !string.IsNullOrEmpty(DipendenteCorrente.RapportoLavoro.TipoStagionali)))
        System.Windows.MessageBox.Show("Attenzione! Dipendente con rapporto a tempo Indeterminato e presenza di numero rinnovi e/o codice stagionale", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);

      // A non-zero result is the id of the variant to switch to. The lists are cleared before
      // reloading so rows of the old variant are not mixed with the new ones.
      int IdVariante = ControlloScatti();
      if (IdVariante != 0)
      {
        // First throws if no employee in the list has the old variant id. The update also keeps
        // the list entry in step with the current employee and payslip.
        Dipendenti dip = ListaDipendenti.First(z =>  z.IdRapportolavoroVarianti == DipendenteCorrente.IdRapportolavoroVarianti);
        dip.IdRapportolavoroVarianti = IdVariante;
        DipendenteCorrente.IdRapportolavoroVarianti = IdVariante;
        CedolinoCorrente.IdRapportoLavoroVarianti = IdVariante;
        DipendenteCorrente.ListaCedolinieventi.Clear();
        DipendenteCorrente.ListaRatei.Clear();
        DipendenteCorrente.ListaEnti.Clear();
        DipendenteCorrente.Struttura.Clear();
        DipendenteCorrente.Contratto.ListaMaggiorazioni.Clear();
        if (DipendenteCorrente.Contratto.ProfiloIntegrazione != null && DipendenteCorrente.Contratto.ProfiloIntegrazione.Profili != null)
          DipendenteCorrente.Contratto.ProfiloIntegrazione.Profili.Clear();
        provider.CaricaDatiDipendente(CedolinitipiCorrente, DipendenteCorrente, CedolinoCorrente.Id);
      }
      provider.CaricaVocipaga(DipendenteCorrente);
      // With no TFR percentage the history is read for the employee; otherwise it is read by the
      // deceased person's tax code and company.
      if (DipendenteCorrente.RapportoLavoro.PercentualeTFR.IsNullOrZero())
      {
        StoricoCedolini = provider.CaricaStoricoCedolini(AnnoCorrente, MeseCorrente, DipendenteCorrente, CedolinoCorrente.Id);
      }
      else
      {
        StoricoCedolini = provider.CaricaStoricoCedolini(AnnoCorrente, MeseCorrente, DipendenteCorrente.RapportoLavoro.CodiceFiscaleDecuius, DipendenteCorrente.RapportoLavoro.IdAzienda, CedolinoCorrente.Id);
      }
      // The certification month is stored as year * 100 + month, for example 202403 gives year
      // 2024 and month 3. When it differs from the current period, the tax history is read for the
      // certification period.
      if (CedolinoCorrente.MeseCertificazione == annocorrente * 100 + MeseCorrente)
        StoricoCedoliniFiscale = provider.CaricaStoricoCedoliniFiscale(AnnoCorrente, MeseCorrente, DipendenteCorrente, CedolinoCorrente.Id);
      else
      {
        int AnnoCert = CedolinitipiCorrente.MeseCertificazione / 100;
        int MeseCert = CedolinoCorrente.MeseCertificazione % 100;
        StoricoCedoliniFiscale = provider.CaricaStoricoCedoliniFiscale(AnnoCert, MeseCert, DipendenteCorrente, CedolinoCorrente.Id);
      }
      // For type D payslips the tax history is always read again for the certification period,
      // replacing the one loaded just above.
      if (CedolinitipiCorrente.Tipo == "D")
      {
        int AnnoCert = CedolinitipiCorrente.MeseCertificazione / 100;
        int MeseCert = cedolinocorrente.MeseCertificazione % 100;
        StoricoCedoliniFiscale = provider.CaricaStoricoCedoliniFiscale(AnnoCert, MeseCert, DipendenteCorrente, CedolinoCorrente.Id);
      }
      // Must follow the history loading and precede ImpostaDatiDipendente and CaricaDatiCedolino,
      // which run on the data loaded so far.
      DatiVigenti = new DatiVariabili(AnnoCorrente, MeseCorrente);
      ImpostaDatiDipendente();
      provider.CaricaDatiCedolino(CedolinoCorrente, DipendenteCorrente);
      if (TipoElaborazione == "N" && CedolinitipiCorrente.Tipo == "O")
      {
        // A new payslip for a part-time employee with a part-time type set and other than P opens
        // on the indicators first.
        if (CedolinoCorrente.Id == 0 && !DipendenteCorrente.Rapportolavorovarianti.OrePartTime.IsNullOrZero())
        {
          if (!string.IsNullOrEmpty(DipendenteCorrente.Rapportolavorovarianti.TipoParttimeUniemens) && DipendenteCorrente.Rapportolavorovarianti.TipoParttimeUniemens != "P")
          {
            Pannello.BottoneAttivo = "Indicatori";
            RichiamoIndicatori();
          }
        }
      }
      if (TipoElaborazione == "C")
      {
        if (CedolinitipiCorrente.Tipo == "O" && !DipendenteCorrente.EntePrevidenziale.DACida.IsNullOrZero())
        {
          // Deduction days are 1.2 times the days worked, rounded, for example 20 gives 24. This
          // is kept when times were edited by hand.
          if (CedolinoCorrente.swTempiModificati != true)
            CedolinoCorrente.GiorniDetrazioni = (int)Math.Round((decimal)CedolinoCorrente.GiorniLavorati * 12 / 10, 0);
          DipendenteCorrente.Buffer[37] = (decimal)CedolinoCorrente.GiorniLavorati;
          DipendenteCorrente.Buffer[42] = (decimal)CedolinoCorrente.GiorniRetribuiti;
          // Slot 109 holds the retributed days from the history plus the current ones. Slots 37,
          // 42 and 109 are read by CalcolaVoce, which runs next for every item.
          DipendenteCorrente.Buffer[109] = DatoStorico(StoricoCedolini, "GiorniRetribuiti");
          if (!CedolinoCorrente.GiorniRetribuiti.IsNullOrZero())
            DipendenteCorrente.Buffer[109] += (decimal)CedolinoCorrente.GiorniRetribuiti;
        }
        foreach (Cedolinicorpo corpo in CedolinoCorrente.Vocicorpo)
          CalcolaVoce(corpo);
      }
      ListaVocicorpoManuali = new ObservableCollection<Cedolinicorpo>(CedolinoCorrente.Vocicorpo.Where(x => x.Tipo == "M").OrderBy(o => o.Ordine));
      ListaVocicorpoCollegate = new ObservableCollection<Cedolinicorpo>(CedolinoCorrente.Vocicorpo.Where(x => x.Tipo == "C").OrderBy(o => o.Id));
      ListaPresenzeCedolino = new ObservableCollection<global::Presenze.Model.Presenze>();
      // The orders button is removed only when the activity has no building fund entity and the
      // company has no orders.
      if (AttivitaCorrente.ListaEnti.Where(x => x.IdCasseEdili != null).Count() == 0 && provider.GetCommesseCoobbligato(AziendaCorrente.Id).Count() == 0 && Pannello !=null)
        if (TipoElaborazione == "N")
          Pannello.EliminaBottone("Commesse");
      DipendenteCorrente.swPresenze = true;
      DipendenteCorrente.swAgricoloOTD = false;
      AgricoliOTD = System.Windows.Visibility.Collapsed;
      CalendarioSfasato = System.Windows.Visibility.Collapsed;
      CedoliniDomestici = System.Windows.Visibility.Collapsed;
      if (CedolinitipiCorrente.swCalendarioSfasato == true)
        CalendarioSfasato = System.Windows.Visibility.Visible;
      // Mensile con ditta con Partita Agricola
      if (string.IsNullOrEmpty(AttivitaCorrente.TipoPaghe))
      {
        if (DipendenteCorrente.EntePrevidenziale != null && !DipendenteCorrente.EntePrevidenziale.DACida.IsNullOrZero())
        {
          if (TipoElaborazione == "N")
            Pannello.AggiungiBottone("Giorni DMAG", new Action(RichiamoCedoliniDmag), 100);
          if (CedolinitipiCorrente.Tipo == "O")
          {
            // Days worked are set only when not already present: first from the DMAG days,
            // otherwise from the month's agricultural property of the variant, found by name.
            // GetProperty returns null, and GetValue then throws, if no property with that month's
            // name exists.
            if (!CedolinoCorrente.GiorniLavorati.HasValue)
            {
              if (!DipendenteCorrente.FAgricoliGiorniDmag.IsNullOrZero())
              {
                CedolinoCorrente.GiorniLavorati = (int)DipendenteCorrente.FAgricoliGiorniDmag;
                CalcolaVociCollegateAgricoli();
              }
              else
              {
                if (DipendenteCorrente.Rapportolavorovarianti.GetType().GetProperty("Giornate" + InfoGlobali.DescrizioneMese(MeseCorrente) + "Agricoli").GetValue(DipendenteCorrente.Rapportolavorovarianti, null) != null)
                {
                  CedolinoCorrente.GiorniLavorati = (int)DipendenteCorrente.Rapportolavorovarianti.GetType().GetProperty("Giornate" + InfoGlobali.DescrizioneMese(MeseCorrente) + "Agricoli").GetValue(DipendenteCorrente.Rapportolavorovarianti, null);
                  CedolinoCorrente.GiorniRetribuiti = CedolinoCorrente.GiorniLavorati;
                  CalcolaVociCollegateAgricoli();
                }
              }
            }
            // Shows the expected agricultural days as text, for example "G - 22", from the same
            // two sources in the same order.
            if (!DipendenteCorrente.FAgricoliGiorniDmag.IsNullOrZero())
            {
              this.CedolinoCorrente.GiornateAgricolePreviste = "G - " + DipendenteCorrente.FAgricoliGiorniDmag;
            }
            else
              if (DipendenteCorrente.Rapportolavorovarianti.GetType().GetProperty("Giornate" + InfoGlobali.DescrizioneMese(MeseCorrente) + "Agricoli").GetValue(DipendenteCorrente.Rapportolavorovarianti, null) != null)
            {
              int Giornate = (int)DipendenteCorrente.Rapportolavorovarianti.GetType().GetProperty("Giornate" + InfoGlobali.DescrizioneMese(MeseCorrente) + "Agricoli").GetValue(DipendenteCorrente.Rapportolavorovarianti, null);
              this.CedolinoCorrente.GiornateAgricolePreviste = "G - " + Giornate;
            }
          }
          // A planned end date marks a fixed-term agricultural worker. These workers do not reach
          // the termination check, counters and default screen below.
          if (DipendenteCorrente.RapportoLavoro.DataTerminePrevista != null && DipendenteCorrente.RapportoLavoro.DataTerminePrevista != DateTime.MinValue)
          {
            DipendenteCorrente.swAgricoloOTD = true;
            // OTD Agricolo
            if (DipendenteCorrente.EntePrevidenziale.DATipoRegistro != "O" || InfoGlobali.LicenzaUso == "311")
            {
              AgricoliOTD = System.Windows.Visibility.Visible;
              if (Pannello != null && TipoElaborazione == "N")
                Pannello.EliminaBottone("Presenze");
              DipendenteCorrente.swPresenze = false;
              if (TipoElaborazione == "N")
              {
                Pannello.BottoneAttivo = "VociAggiuntive";
                RichiamoVociAggiuntive();
              }
            }
            else
            {
              // Attendance is switched off once the dismissal date falls before the first day of
              // the processed month.
              if (!DipendenteCorrente.RapportoLavoro.DataLicenziamento.IsNullOrZero() &&
                  DipendenteCorrente.RapportoLavoro.DataLicenziamento < new DateTime(AnnoCorrente, MeseCorrente, 1))
              {
                if (TipoElaborazione == "N")
                  Pannello.DisabilitaBottone("Presenze");
                DipendenteCorrente.swPresenze = false;
              }
              else
              {
                if (TipoElaborazione == "N")
                {
                  Pannello.BottoneAttivo = "Presenze";
                  RichiamoPresenze();
                }
              }
            }
            return;
          }
        }
      }
      // Collaboratori
      if (AttivitaCorrente.TipoPaghe == "P")
      {
        if (TipoElaborazione == "N")
          Pannello.DisabilitaBottone("Tfr");
        DipendenteCorrente.swPresenze = false;
        // Always true here; kept as the enclosing check repeated.
        if (AttivitaCorrente.TipoPaghe == "P")
        {
          // Compensation period defaults to the month for M and to the calendar year for A, only
          // when both dates are empty, so a period already entered is kept.
          if (DipendenteCorrente.Rapportolavorovarianti.TipoCompensoCollaboratori == "M")
          {
            InfoGlobali.DateMese(MeseCorrente, AnnoCorrente, out DateTime dtPrimo, out DateTime dtUltimo);
            if (CedolinoCorrente.DataInizioCompenso == null && CedolinoCorrente.DataFineCompenso == null)
            {
              CedolinoCorrente.DataInizioCompenso = dtPrimo;
              CedolinoCorrente.DataFineCompenso = dtUltimo;
            }
          }
          if (DipendenteCorrente.Rapportolavorovarianti.TipoCompensoCollaboratori == "A")
          {
            if (CedolinoCorrente.DataInizioCompenso == null && CedolinoCorrente.DataFineCompenso == null)
            {
              CedolinoCorrente.DataInizioCompenso = new DateTime(AnnoCorrente, 1, 1);
              CedolinoCorrente.DataFineCompenso = new DateTime(AnnoCorrente, 12, 31);
            }
          }
        }
      }
      if (!DipendenteCorrente.RapportoLavoro.DataLicenziamento.IsNullOrZero() &&
          DipendenteCorrente.RapportoLavoro.DataLicenziamento < new DateTime(AnnoCorrente, MeseCorrente, 1))
      {
        if (TipoElaborazione == "N")
          Pannello.DisabilitaBottone("Presenze");
        DipendenteCorrente.swPresenze = false;
      }
      // Runs after all day counts above are set.
      AggiornaContatori();
      if (TipoElaborazione == "N")
      {
        if (CedolinitipiCorrente.Tipo == "O")
        {
          Pannello.BottoneAttivo = "Eventi";
          RichiamoEventi();
        }
        else
        {
          Pannello.BottoneAttivo = "VociAggiuntive";
          RichiamoVociAggiuntive();
        }
      }
    }
  }
}

namespace CalcoloCedolini.VVModel
{
    using LibreriaPaghe.DataAccess;
    using System;
    using System.Linq;
    using Controlli;
    using System.Windows;
    using System.Collections.ObjectModel;
    using System.ComponentModel;
    using Libreria;
    using LibreriaPaghe.CalcolaMinimi.Model;
    using Microsoft.Win32;
    using static Libreria.FunzioniNumeriche;
    public partial class CalcoloCedoliniVVM : INotifyPropertyChanged
    {

        public void ImpostaDatiDipendente()
        {
            // Contributions with an IVS rate below this threshold, together with one of the listed
            // Uniemens worker types, are treated as ENPALS entertainment workers.
            int valoreContributo = 30;
            int contributoMinimo = 3;

            DipendenteCorrente.EntePrevidenziale = AttivitaCorrente.ListaEnti.FirstOrDefault(x => x.TipoPosizione == "P");
            DipendenteCorrente.EnteEdile = AttivitaCorrente.ListaEnti.FirstOrDefault(x => x.IdCasseEdili != null);
            DipendenteCorrente.swDipendenteENPALS = false;

            if (DipendenteCorrente.Qualifica.Contributi !=null && DipendenteCorrente.Qualifica.Contributi.CtrIvs < valoreContributo)
                switch (DipendenteCorrente.RapportoLavoro.TipoLavoratoreUniemens)
                {
                    case "SC":
                        DipendenteCorrente.Qualifica.CodiceEnpals = "C3";
                        break;
                    case "SY":
                        DipendenteCorrente.Qualifica.CodiceEnpals = "Y3";
                        break;
                    case "SR":
                        DipendenteCorrente.Qualifica.CodiceEnpals = "R3";
                        break;
                    case "SX":
                        DipendenteCorrente.Qualifica.CodiceEnpals = "X3";
                        break;
                    case "ST":
                        DipendenteCorrente.Qualifica.CodiceEnpals = "T";
                        break;
                    case "SZ":
                        DipendenteCorrente.Qualifica.CodiceEnpals = "Z";
                        break;
                    case "SI":
                        DipendenteCorrente.Qualifica.CodiceEnpals = "C3";
                        break;
                }
            // Any ENPALS code at all sets the ENPALS flag, including a code already on the
            // qualification before this method ran.
            if (!string.IsNullOrEmpty(DipendenteCorrente.Qualifica.CodiceEnpals))
                DipendenteCorrente.swDipendenteENPALS = true;

            //Costruisco la Variabile Contratto Giornaliero e Mensile e Oraria
            //Se è un part-time Verticale Misto memorizzo la percentuale
            DipendenteCorrente.swPercentualeParttimeVerticaleMisto = false;
            if (AttivitaCorrente.TipoPaghe != "P")
            {

                DateTime dataPrimoGiorno;
                DateTime dataUltimoGiorno;
                Libreria.InfoGlobali.DateMese(MeseCorrente, AnnoCorrente, out dataPrimoGiorno, out dataUltimoGiorno);
                DipendenteCorrente.OreContrattuali = DipendenteCorrente.Contratto.DivisoreOrario == null ? 0 : DipendenteCorrente.Contratto.DivisoreOrario.Value;
                // A non-zero override of contractual hours on the employment variant replaces the
                // contract's hourly divisor.
                if (DipendenteCorrente.Rapportolavorovarianti.OreContrattuali != null && (int?)DipendenteCorrente.Rapportolavorovarianti.OreContrattuali != 0)
                    DipendenteCorrente.OreContrattuali = (decimal)DipendenteCorrente.Rapportolavorovarianti.OreContrattuali;

                DipendenteCorrente.OreSettimanali = DipendenteCorrente.Rapportolavorovarianti.OreSettimanali == null ? 0 : DipendenteCorrente.Rapportolavorovarianti.OreSettimanali.Value;
                //Calcolo le ore settimanali effettive
                DipendenteCorrente.OreSettimanaliEffettive = DipendenteCorrente.OreSettimanali;

                if (!Libreria.FunzioniNumeriche.IsNullOrZero(DipendenteCorrente.Rapportolavorovarianti.OrePartTime))
                {
                    // The part-time share is the part-time hours as a percentage of the full
                    // weekly hours, rounded to two places; 20 of 40 gives 50.00. OreSettimanali
                    // must be non-zero here, or the division throws.
                    DipendenteCorrente.PercentualePartTime = Math.Round(DipendenteCorrente.Rapportolavorovarianti.OrePartTime.Value * 100 / DipendenteCorrente.OreSettimanali, 2);
                    if (!string.IsNullOrEmpty(DipendenteCorrente.Rapportolavorovarianti.TipoParttimeUniemens) && DipendenteCorrente.Rapportolavorovarianti.TipoParttimeUniemens != "P")
                        DipendenteCorrente.swPercentualeParttimeVerticaleMisto = true;
                    DipendenteCorrente.OreSettimanaliEffettive = DipendenteCorrente.Rapportolavorovarianti.OrePartTime.Value;
                    // For a payslip that already exists and is not horizontal part-time ("P"), the
                    // percentage saved on the payslip takes precedence over the computed one, so
                    // an earlier user override survives a recalculation. The .Value access assumes
                    // the saved percentage is not null.
                    if (CedolinoCorrente.Id != 0)
                    {
                        if (!string.IsNullOrEmpty(DipendenteCorrente.Rapportolavorovarianti.TipoParttimeUniemens) && DipendenteCorrente.Rapportolavorovarianti.TipoParttimeUniemens != "P")
                            DipendenteCorrente.PercentualePartTime = CedolinoCorrente.PercentualePartTime.Value;
                    }
                }
                else
                {
                    DipendenteCorrente.PercentualePartTime = 100;
                }

                if (CedolinitipiCorrente.Tipo == "O")
                {
                    DateTime dataScorsa;
                    DipendenteCorrente.OreRetribuibiliMese = 0;
                    DipendenteCorrente.GiorniRetribuibiliMese = 0;
                    DipendenteCorrente.GiorniLavorabiliMese = 0;
                    // Every day of the month is walked through. Days with scheduled hours count as
                    // both workable and payable days, and their hours add up to the payable hours.
                    for (dataScorsa = dataPrimoGiorno; dataScorsa <= dataUltimoGiorno; dataScorsa = dataScorsa.AddDays(1))
                    {
                        var oreScorse = LibreriaPaghe.Varie.OreGiornaliere(DipendenteCorrente.Rapportolavorovarianti, dataScorsa);
                        DipendenteCorrente.OreRetribuibiliMese += oreScorse;
                        if (oreScorse != 0)
                        {
                            DipendenteCorrente.GiorniLavorabiliMese++;
                            DipendenteCorrente.GiorniRetribuibiliMese++;
                        }
                    }
                    // With an offset calendar, payable hours and days are recounted over the
                    // previous month, from bridator first day to bridator last. Workable days keep the
                    // current month's count.
                    if (CedolinitipiCorrente.swCalendarioSfasato == true)
                    {
                        dataScorsa = dataPrimoGiorno.AddMonths(-1);
                        DateTime dataFine = dataScorsa.AddMonths(1);
                        dataUltimoGiorno = dataFine.AddDays(-1);
                        DipendenteCorrente.OreRetribuibiliMese = 0;
                        DipendenteCorrente.GiorniRetribuibiliMese = 0;
                        for (; dataScorsa <= dataUltimoGiorno; dataScorsa = dataScorsa.AddDays(1))
                        {
                            var oreScorse = LibreriaPaghe.Varie.OreGiornaliere(DipendenteCorrente.Rapportolavorovarianti, dataScorsa);
                            DipendenteCorrente.OreRetribuibiliMese += oreScorse;
                            if (oreScorse != 0)
                                DipendenteCorrente.GiorniRetribuibiliMese++;
                        }
                    }

                    DipendenteCorrente.CoefficienteMensilizzazioneGiorni = 1;
                    if (DipendenteCorrente.Contratto.DivisoreGiornaliero != null && DipendenteCorrente.GiorniRetribuibiliMese != 0)
                        DipendenteCorrente.CoefficienteMensilizzazioneGiorni = DipendenteCorrente.Contratto.DivisoreGiornaliero.Value / DipendenteCorrente.GiorniRetribuibiliMese;

                    DipendenteCorrente.CoefficienteMensilizzazioneOre = 1;
                    if (DipendenteCorrente.Contratto.DivisoreOrario != null && DipendenteCorrente.OreRetribuibiliMese != 0)
                        DipendenteCorrente.CoefficienteMensilizzazioneOre = DipendenteCorrente.OreContrattuali * DipendenteCorrente.PercentualePartTime / 100 / DipendenteCorrente.OreRetribuibiliMese;

                    MeseCalendario = MeseCorrente;
                    AnnoCalendario = AnnoCorrente;
                    if (CedolinitipiCorrente.swCalendarioSfasato == true)
                        if (CedolinitipiCorrente.swCalendarioSfasato == true)
                        {
                            // The calendar month steps back one month for offset calendars,
                            // wrapping January to December of the previous year. These values feed
                            // the second set of minimums (MinimiMP) and the minimum-wage day
                            // checks further down.
                            if (MeseCalendario == 1)
                            {
                                AnnoCalendario--;
                                MeseCalendario = 12;
                            }
                            else
                                MeseCalendario--;
                        }
                }
            }

            int? idProvinciaInVigore = AttivitaCorrente.ProvinciaSede;

            // A building-workers' fund that has a province overrides the company's head-office
            // province when looking up minimums.
            if (DipendenteCorrente.EnteEdile != null && DipendenteCorrente.EnteEdile.CassaEdile != null)
                idProvinciaInVigore = DipendenteCorrente.EnteEdile.CassaEdile.IdProvincia;

            if (AttivitaCorrente.TipoPaghe == "P")
                DipendenteCorrente.Minimi = LibreriaPaghe.CalcolaMinimi.CalcolaMinimi.CalcolaMinimiCollaboratori(DipendenteCorrente.IdRapportolavoroVarianti);
            else
            {
                DipendenteCorrente.Minimi = LibreriaPaghe.CalcolaMinimi.CalcolaMinimi.Calcola(DipendenteCorrente.IdRapportolavoroVarianti, LibreriaPaghe.CalcolaMinimi.TipoCalcolo.Minimi, AnnoCorrente, MeseCorrente, idProvinciaInVigore);
                // A superminimo that can be absorbed triggers bridator own check. This must happen
                // after Minimi is loaded and before the Buffer copy further down reads the values.
                if (DipendenteCorrente.Minimi.ElementiRetributivi.FirstOrDefault(x => x.swAssorbibile) != null)
                    ControlloSuperminimoAssorbibile(idProvinciaInVigore);
                if (CedolinitipiCorrente.swCalendarioSfasato == true)
                {
                    int idVarCalendario = provider.CercaIdVarianteDipendenteMP(DipendenteCorrente.IdRapportoLavoro, MeseCalendario, AnnoCalendario);
                    DipendenteCorrente.MinimiMP = LibreriaPaghe.CalcolaMinimi.CalcolaMinimi.Calcola(idVarCalendario, LibreriaPaghe.CalcolaMinimi.TipoCalcolo.Minimi, AnnoCalendario, MeseCalendario, idProvinciaInVigore);
                }
                    
            }

            //Controllo le percentuali parttime verticale misto
            if (DipendenteCorrente.swPercentualeParttimeVerticaleMisto)
            {
                decimal oreTotaliSettimanali =
                ToDecimal(DipendenteCorrente.Rapportolavorovarianti.OreDomenica) +
                ToDecimal(DipendenteCorrente.Rapportolavorovarianti.OreLunedi) +
                ToDecimal(DipendenteCorrente.Rapportolavorovarianti.OreMartedi) +
                ToDecimal(DipendenteCorrente.Rapportolavorovarianti.OreMercoledi) +
                ToDecimal(DipendenteCorrente.Rapportolavorovarianti.OreGiovedi) +
                ToDecimal(DipendenteCorrente.Rapportolavorovarianti.OreVenerdi) +
                ToDecimal(DipendenteCorrente.Rapportolavorovarianti.OreSabato);

                // Total weekly hours from the per-day schedule are compared with the contractual
                // weekly hours. For example, 24 scheduled hours against 40 gives 60.00 percent. A
                // zero OreSettimanali here would throw a divide-by-zero.
                decimal percentualeCorrente = Math.Round(oreTotaliSettimanali * 100 / DipendenteCorrente.OreSettimanali, 2);
                if (percentualeCorrente != ToDecimal(CedolinoCorrente.PercentualePartTime))
                {
                    // The user decides whether the recomputed percentage replaces the one stored
                    // on the payslip. The default answer is No, which keeps the stored value and
                    // leaves the minimums unscaled.
                    if (MessageBox.Show("Vuoi cambiare la percentuale part-time?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.Yes)
                    {
                        CedolinoCorrente.PercentualePartTime = percentualeCorrente;
                        // The rateo, monthly and daily minimums are rescaled from the old
                        // part-time percentage to the new one. The division must use the old
                        // percentage, so PercentualePartTime is overwritten only after these three
                        // lines. For example, 1200.00 at 50 percent moved to 60 percent gives 1200
                        // / 50 * 60 = 1440.00.
                        DipendenteCorrente.Minimi.RetribuzioneRateo = Math.Round(DipendenteCorrente.Minimi.RetribuzioneRateo / (decimal)DipendenteCorrente.PercentualePartTime * percentualeCorrente, 2);
                        DipendenteCorrente.Minimi.RetribuzioneMensile = Math.Round(DipendenteCorrente.Minimi.RetribuzioneMensile / (decimal)DipendenteCorrente.PercentualePartTime * percentualeCorrente, 2);
                        DipendenteCorrente.Minimi.RetribuzioneGiornaliera = Math.Round(DipendenteCorrente.Minimi.RetribuzioneGiornaliera / (decimal)DipendenteCorrente.PercentualePartTime * percentualeCorrente, 2);
                        DipendenteCorrente.PercentualePartTime = percentualeCorrente;
                    }
                }
            }

            // Calcola contributi previdenziali
            Model.Aziendeenti enti = AttivitaCorrente.ListaEnti.FirstOrDefault(x => x.TipoEnte == 1215);
            decimal contributoFondoSol = 0m;

            string codiceSettore = DipendenteCorrente.Contratto.Settore.Tipo;
            string qualifica = DipendenteCorrente.Qualifica.QualificaAssicurativa;
            bool swIscrittoApprendistato = false;
            // Apprentices count as enrolled for CIG purposes only with qualification 5, W or R and
            // either apprenticeship type B or Uniemens worker type PB.
            if ((qualifica == "5" || qualifica == "W" || qualifica == "R") && (DipendenteCorrente.Rapportolavorovarianti.TipoApprendistato == "B" || DipendenteCorrente.RapportoLavoro.TipoLavoratoreUniemens == "PB"))
                swIscrittoApprendistato = true;

            // The three CIG coefficients take the share left after the apprentice contribution and
            // apply 80, 60 or 70 percent to it, divided by 10000 to turn two percentages into a
            // factor. With an apprentice contribution of 10, CoefficienteCig is 90 * 80 / 10000 =
            // 0.72.
            DipendenteCorrente.CoefficienteCig = ((decimal)100 - DatiVigenti.ContributoApprendista) * 80 / 10000;
            DipendenteCorrente.CoefficienteCig60 = ((decimal)100 - DatiVigenti.ContributoApprendista) * 60 / 10000;
            DipendenteCorrente.CoefficienteCig70 = ((decimal)100 - DatiVigenti.ContributoApprendista) * 70 / 10000;
            // The whole contribution-rate block runs only when the company has an entity of type
            // 1215 and the contribution type is not 19 or 29. Otherwise the rates keep their
            // stored values and CtrTotale is not recomputed.
            if (enti != null && DipendenteCorrente.Qualifica.TipoContribuzione != "19" && DipendenteCorrente.Qualifica.TipoContribuzione != "29")
            {
                // ForzaSemestrePrecedente holds the headcount threshold value compared against 15
                // and 50 below. It is ignored for collaborators' payroll (TipoPaghe "P").
                if (enti.ForzaSemestrePrecedente != null && AttivitaCorrente.TipoPaghe != "P")
                    contributoFondoSol = enti.ForzaSemestrePrecedente.Value;
                // These additions and reductions change the shared Qualifica.Contributi object in
                // place. Running the method twice on the same loaded object would apply them
                // twice.
                if ((enti.swCtrMalattiaAggiuntivi == true) && (DipendenteCorrente.Contratto.Settore.Contributi.CtrMalattiaAggiuntivo != null))
                    DipendenteCorrente.Qualifica.Contributi.CtrMalattia = DipendenteCorrente.Qualifica.Contributi.CtrMalattia + DipendenteCorrente.Contratto.Settore.Contributi.CtrMalattiaAggiuntivo;
                if ((enti.swRiduzioneIscrittiIvs == true) && (DipendenteCorrente.Contratto.Settore.Contributi.RiduzioneCuaf != null))
                    DipendenteCorrente.Qualifica.Contributi.CtrCuaf = DipendenteCorrente.Qualifica.Contributi.CtrCuaf - DipendenteCorrente.Contratto.Settore.Contributi.RiduzioneCuaf;
                bool swDitteDiSosteniamo = false;
                if (!Libreria.FunzioniNumeriche.IsNullOrZero<int?>(enti.IdFondoSolidarietaINPS))
                    if (((codiceSettore != "AC") && (contributoFondoSol > 15)) || ((codiceSettore == "AC") && (contributoFondoSol > 15)))
                    {
                        // From July 2022 on, firms with a solidarity fund and a value above 15
                        // also pay the extraordinary CIG contribution.
                        swDitteDiSosteniamo = AnnoCorrente > 2022 || (AnnoCorrente == 2022 && MeseCorrente >= 7);
                    }

                // Firms flagged for CIGS payment are brought into the same treatment from July
                // 2022 on, whatever their fund or size.
                if (enti.swVersamentoCIGS == true && (AnnoCorrente > 2022 || (AnnoCorrente == 2022 && MeseCorrente >= 7)))
                    swDitteDiSosteniamo = true;

                // The IVS worker rate is taken before the CIG surcharges below are added to
                // CtrLavoratore, so it keeps the base worker rate.
                if (DipendenteCorrente.Qualifica != null && DipendenteCorrente.Qualifica.Contributi != null)
                    DipendenteCorrente.Qualifica.Contributi.CtrIvsLavoratore = DipendenteCorrente.Qualifica.Contributi.CtrLavoratore;
                if (DipendenteCorrente.Contratto.Settore.Contributi.CtrCigStraordinaria != null && DipendenteCorrente.Contratto.Settore.Contributi.CtrCigStraordinaria != 0 && (enti.IdFondoSolidarietaINPS != 5 || enti.IdFondoSolidarietaINPS == null))
                {
                    if ((codiceSettore == "AC" && contributoFondoSol > 15) || ((enti.IdFondoSolidarietaINPS == null || enti.IdFondoSolidarietaINPS == 0) && codiceSettore != "AC" && contributoFondoSol > 15) || swDitteDiSosteniamo)
                    {
                        // In 2022 a stored extraordinary CIG rate of 0.9 is replaced by 0.27 for
                        // the employer and 0.09 for the worker. This writes into the sector's
                        // shared contribution record.
                        if (swDitteDiSosteniamo == true && AnnoCorrente == 2022 && DipendenteCorrente.Contratto.Settore.Contributi.CtrCigStraordinaria == (decimal)0.9)
                        {
                            DipendenteCorrente.Contratto.Settore.Contributi.CtrCigStraordinaria = (decimal)0.27;
                            DipendenteCorrente.Contratto.Settore.Contributi.CtrCigStraordinariaDipendente = (decimal)0.09;
                        }
                        // Apprentices (including R and W) start excluded. The two following checks
                        // bring them back in by year, sector and size, then qualifications 3 and 9
                        // and a zero worker rate exclude again. Later checks override earlier
                        // ones, so their order matters.
                        bool swSommaCTR_CIG_STRAORD = true;
                        if (LibreriaPaghe.Varie.swApprendista(qualifica) || qualifica == "R" || qualifica == "W")
                            swSommaCTR_CIG_STRAORD = false;
                        if ((AnnoCorrente >= 2016 && ((LibreriaPaghe.Varie.swApprendista(qualifica) || qualifica == "W" || qualifica == "R")) && swIscrittoApprendistato == true && (codiceSettore == "AC" && contributoFondoSol > (decimal)50)) || (codiceSettore != "AC" && contributoFondoSol > 15))
                            swSommaCTR_CIG_STRAORD = true;
                        if ((AnnoCorrente >= 2022 && (LibreriaPaghe.Varie.swApprendista(qualifica) || qualifica == "W" || qualifica == "R") && codiceSettore == "AC" && contributoFondoSol > 50) || (codiceSettore != "AC" && contributoFondoSol > 15))
                            swSommaCTR_CIG_STRAORD = true;
                        if (qualifica == "3" || qualifica == "9")
                            swSommaCTR_CIG_STRAORD = false;
                        if (Libreria.FunzioniNumeriche.IsNullOrZero(DipendenteCorrente.Qualifica.Contributi.CtrLavoratore))
                            swSommaCTR_CIG_STRAORD = false;
                        if (swSommaCTR_CIG_STRAORD)
                        {
                            DipendenteCorrente.Qualifica.Contributi.CtrLavoratore = Libreria.FunzioniNumeriche.AggiungiValore(DipendenteCorrente.Qualifica.Contributi.CtrLavoratore, DipendenteCorrente.Contratto.Settore.Contributi.CtrCigStraordinariaDipendente);
                            DipendenteCorrente.Qualifica.Contributi.CtrCig = Libreria.FunzioniNumeriche.AggiungiValore(DipendenteCorrente.Qualifica.Contributi.CtrCig, DipendenteCorrente.Contratto.Settore.Contributi.CtrCigStraordinaria);
                        }
                    }
                }

                if (DipendenteCorrente.Contratto.Settore.Contributi.CtrCigOrdinariaAggiuntiva != null)
                {
                    // The additional ordinary CIG applies only to sectors IG, IE and IL above 50.
                    // It is added only while CtrCig is still below the minimum of 3.
                    bool swCtrCIG_AGG = (contributoFondoSol > 50 && (codiceSettore == "IG" || codiceSettore == "IE" || codiceSettore == "IL")) ? true : false;
                    if (DipendenteCorrente.Qualifica.Contributi.CtrLavoratore == 0)
                        swCtrCIG_AGG = false;
                    if (AnnoCorrente < 2022)
                    {
                        if ((AnnoCorrente < 2016 || !swIscrittoApprendistato) && ((LibreriaPaghe.Varie.swApprendista(qualifica) || qualifica == "W") || qualifica == "R"))
                            swCtrCIG_AGG = false;
                    }
                    if (qualifica == "3" || qualifica == "9")
                        swCtrCIG_AGG = false;
                    if (swCtrCIG_AGG && DipendenteCorrente.Qualifica.Contributi.CtrCig < contributoMinimo)
                        DipendenteCorrente.Qualifica.Contributi.CtrCig = Libreria.FunzioniNumeriche.AggiungiValore(DipendenteCorrente.Qualifica.Contributi.CtrCig, DipendenteCorrente.Contratto.Settore.Contributi.CtrCigOrdinariaAggiuntiva);
                }

                // Before 2016 apprentices have no CIG rate at all. Between 2016 and 2021 only
                // non-enrolled apprentices lose it. Null here, not zero, so the totals below skip
                // it.
                if (AnnoCorrente < 2016 && ((LibreriaPaghe.Varie.swApprendista(qualifica) || qualifica == "W") || qualifica == "R"))
                    DipendenteCorrente.Qualifica.Contributi.CtrCig = null;
                if (AnnoCorrente >= 2016 && AnnoCorrente < 2022 && LibreriaPaghe.Varie.swApprendista(qualifica) && swIscrittoApprendistato == false)
                    DipendenteCorrente.Qualifica.Contributi.CtrCig = null;

                codiceSettore = DipendenteCorrente.Contratto.Settore.Tipo;
                // The mobility contribution is added to CtrCig, not to a separate rate. The size
                // threshold is 50 for sector AC and 15 for all others.
                if (DipendenteCorrente.Contratto.Settore.Contributi.CtrMobilita != null)
                    if ((codiceSettore == "AC" && contributoFondoSol > 50) || (codiceSettore != "AC" && contributoFondoSol > 15))
                        if ((qualifica == "3" || qualifica == "9" || !LibreriaPaghe.Varie.swApprendista(qualifica)) && DipendenteCorrente.Qualifica.Contributi.CtrLavoratore != 0)
                            DipendenteCorrente.Qualifica.Contributi.CtrCig = Libreria.FunzioniNumeriche.AggiungiValore(DipendenteCorrente.Qualifica.Contributi.CtrCig, DipendenteCorrente.Contratto.Settore.Contributi.CtrMobilita);

                if (DipendenteCorrente.Qualifica.swVersamentoMarche == true && AttivitaCorrente.TipoPaghe != "P" && AttivitaCorrente.TipoPaghe != "D")
                {
                    // The Marche contribution defaults to 10. For apprentices with a relief type
                    // it is then lowered by months of apprenticeship, counting the months between
                    // hiring and the current month plus any earlier apprenticeship months.
                    DipendenteCorrente.Qualifica.Contributi.CtrMarche = 10;
                    DipendenteCorrente.TipoAlqApprendista = "0";
                    if (AnnoCorrente <= 2012)
                    {
                        if ((DipendenteCorrente.Rapportolavorovarianti.swRiduzioneApprendista == true) || !string.IsNullOrEmpty(DipendenteCorrente.Rapportolavorovarianti.TipoAgevolazioneApprendistato))
                        {
                            // Months are counted by calendar month, ignoring the day. Hiring in
                            // March with a current month of May in the same year gives 2.
                            int mesiApprendForecast = MeseCorrente - DipendenteCorrente.DataAssunzione.Month + (AnnoCorrente - DipendenteCorrente.DataAssunzione.Year) * 12;
                            if (DipendenteCorrente.Rapportolavorovarianti.MesiApprendistatoPrecedenti != null)
                                mesiApprendForecast += DipendenteCorrente.Rapportolavorovarianti.MesiApprendistatoPrecedenti.Value;
                            if (DipendenteCorrente.Rapportolavorovarianti.TipoApprendistato == "J" || DipendenteCorrente.Rapportolavorovarianti.TipoAgevolazioneApprendistato == "J6")
                            {
                                if (mesiApprendForecast <= 36)
                                {
                                    DipendenteCorrente.TipoAlqApprendista = "6";
                                    DipendenteCorrente.Qualifica.Contributi.CtrMarche = 0;
                                }
                            }
                            else
                            {
                                // The 24-month test runs first and the 12-month test second, so
                                // the narrower band wins. At 10 months the result is type 1 at
                                // 1.5.
                                if (mesiApprendForecast <= 24)
                                {
                                    DipendenteCorrente.TipoAlqApprendista = "2";
                                    DipendenteCorrente.Qualifica.Contributi.CtrMarche = 3;
                                }
                                if (mesiApprendForecast <= 12)
                                {
                                    DipendenteCorrente.TipoAlqApprendista = "1";
                                    DipendenteCorrente.Qualifica.Contributi.CtrMarche = (decimal)1.5;
                                }
                            }
                        }
                    }
                    else
                    {
                        if (!string.IsNullOrEmpty(DipendenteCorrente.Rapportolavorovarianti.TipoAgevolazioneApprendistato))
                        {
                            int mesiApprendConfigurati = MeseCorrente - DipendenteCorrente.DataAssunzione.Month + (AnnoCorrente - DipendenteCorrente.DataAssunzione.Year) * 12;
                            if (DipendenteCorrente.Rapportolavorovarianti.MesiApprendistatoPrecedenti != null)
                                mesiApprendConfigurati += DipendenteCorrente.Rapportolavorovarianti.MesiApprendistatoPrecedenti.Value;
                            switch (DipendenteCorrente.Rapportolavorovarianti.TipoAgevolazioneApprendistato)
                            {
                                case "J0":
                                case "Z0":
                                    if (mesiApprendConfigurati <= 24)
                                    {
                                        DipendenteCorrente.TipoAlqApprendista = "2";
                                        DipendenteCorrente.Qualifica.Contributi.CtrMarche = 3;
                                    }
                                    if (mesiApprendConfigurati <= 12)
                                    {
                                        DipendenteCorrente.TipoAlqApprendista = "1";
                                        DipendenteCorrente.Qualifica.Contributi.CtrMarche = (decimal)1.5;
                                    }
                                    break;
                                // This J6 case applies only to type A apprentices hired in 2020 or
                                // 2021. It must stay above the general J6 case, which would
                                // otherwise catch them first. Within it the 36, 24 and 12-month
                                // bands are tested widest first, so the last match sets the type.
                                case "J6" when (DipendenteCorrente.Rapportolavorovarianti.TipoApprendistato == "A") && (DipendenteCorrente.DataAssunzione.Year >= 2020) && (DipendenteCorrente.DataAssunzione.Year <= 2021):
                                    if (mesiApprendConfigurati <= 36)
                                    {
                                        DipendenteCorrente.TipoAlqApprendista = "C";
                                        DipendenteCorrente.Qualifica.Contributi.CtrMarche = 0;
                                        DipendenteCorrente.Qualifica.Contributi.CtrDs = 0;
                                    }
                                    if (mesiApprendConfigurati <= 24)
                                    {
                                        DipendenteCorrente.TipoAlqApprendista = "B";
                                        DipendenteCorrente.Qualifica.Contributi.CtrMarche = 0;
                                        DipendenteCorrente.Qualifica.Contributi.CtrDs = 0;
                                    }
                                    if (mesiApprendConfigurati <= 12)
                                    {
                                        DipendenteCorrente.TipoAlqApprendista = "A";
                                        DipendenteCorrente.Qualifica.Contributi.CtrMarche = 0;
                                        DipendenteCorrente.Qualifica.Contributi.CtrDs = 0;
                                    }
                                    break;
                                case "J6":
                                    if (mesiApprendConfigurati <= 36)
                                    {
                                        DipendenteCorrente.TipoAlqApprendista = "8";
                                        DipendenteCorrente.Qualifica.Contributi.CtrMarche = 0;
                                    }
                                    if (mesiApprendConfigurati <= 24)
                                    {
                                        DipendenteCorrente.TipoAlqApprendista = "7";
                                        DipendenteCorrente.Qualifica.Contributi.CtrMarche = 0;
                                    }
                                    if (mesiApprendConfigurati <= 12)
                                    {
                                        DipendenteCorrente.TipoAlqApprendista = "6";
                                        DipendenteCorrente.Qualifica.Contributi.CtrMarche = 0;
                                    }
                                    break;
                                case "J3":
                                case "J4":
                                    if (mesiApprendConfigurati <= 18)
                                    {
                                        // For J3 and J4 the type is the second character of the
                                        // relief code, "3" or "4", and the Marche rate is left
                                        // unchanged.
                                        DipendenteCorrente.TipoAlqApprendista = DipendenteCorrente.Rapportolavorovarianti.TipoAgevolazioneApprendistato.Substring(1, 1);
                                    }
                                    break;
                                case "J9":

                                    if (DipendenteCorrente.Rapportolavorovarianti.TipoApprendistato == "A")
                                    {
                                        DipendenteCorrente.TipoAlqApprendista = "9";
                                        DipendenteCorrente.Qualifica.Contributi.CtrMarche = 5;
                                        DipendenteCorrente.Qualifica.Contributi.CtrDs = 0;
                                    }
                                    break;
                            }
                        }
                    }
                }

                // The additional ASpI rate is added only for fixed-term workers, where the rapport
                // has a planned end or a Unilav type of A.02.00. A.02.01, non-"S" seasonal types
                // and apprentices are excluded, and type G seasonal workers hired from 2016 on are
                // included again. The last matching rule wins.
                if (!Libreria.FunzioniNumeriche.IsNullOrZero(DipendenteCorrente.Contratto.Settore.Contributi.CtrAddizionaleAspi) && !Libreria.FunzioniNumeriche.IsNullOrZero(DipendenteCorrente.Qualifica.Contributi.CtrDs))
                {
                    bool swSommaAspi = false;
                    if (!Libreria.FunzioniNumeriche.IsNullOrZero(DipendenteCorrente.RapportoLavoro.DataTerminePrevista))
                        swSommaAspi = true;

                    if (DipendenteCorrente.Rapportolavorovarianti.TipologiaUnilav == "A.02.00")
                        swSommaAspi = true;
                    if (DipendenteCorrente.Rapportolavorovarianti.TipologiaUnilav == "A.02.01")
                        swSommaAspi = false;
                    if (!string.IsNullOrEmpty(DipendenteCorrente.RapportoLavoro.TipoStagionali) && DipendenteCorrente.RapportoLavoro.TipoStagionali != "S")
                        swSommaAspi = false;
                    if ((DipendenteCorrente.RapportoLavoro.TipoStagionali == "G") && (DipendenteCorrente.RapportoLavoro.DataAssunzione.Year >= 2016))
                        swSommaAspi = true;
                    if (LibreriaPaghe.Varie.swApprendista(qualifica))
                        swSommaAspi = false;
                    // Type G and X seasonal workers hired from 2020 on are exempt from September
                    // 2020 onward.
                    if (swSommaAspi)
                        if ((DipendenteCorrente.RapportoLavoro.TipoStagionali == "G" || DipendenteCorrente.RapportoLavoro.TipoStagionali == "X") && (DipendenteCorrente.DataAssunzione.Year >= 2020) && (AnnoCorrente > 2020 || (AnnoCorrente == 2020 && MeseCorrente >= 9)))
                            swSommaAspi = false;

                    if (swSommaAspi && DipendenteCorrente.Qualifica.Contributi.CtrDs > 0)
                        DipendenteCorrente.Qualifica.Contributi.CtrDs = DipendenteCorrente.Qualifica.Contributi.CtrDs + (decimal)DipendenteCorrente.Contratto.Settore.Contributi.CtrAddizionaleAspi;
                }

                // From October 2014 to 2015, a firm with a solidarity fund, no CIG rate and a
                // value above 15 gets a flat 0.5 CIG rate and 0.17 more on the worker rate.
                if ((Libreria.FunzioniNumeriche.IsNullOrZero(DipendenteCorrente.Qualifica.Contributi.CtrCig) && (AnnoCorrente > 2014 || (AnnoCorrente == 2014 && MeseCorrente >= 10))))
                {
                    if (AnnoCorrente <= 2015)
                    {
                        if ((!Libreria.FunzioniNumeriche.IsNullOrZero(enti.IdFondoSolidarietaINPS) && (DipendenteCorrente.Qualifica.QualificaAssicurativa != "3" && DipendenteCorrente.Qualifica.QualificaAssicurativa != "9") && enti.ForzaSemestrePrecedente > 15) && AttivitaCorrente.TipoPaghe != "P")
                        {
                            DipendenteCorrente.Qualifica.Contributi.CtrCig = (decimal)0.5;
                            DipendenteCorrente.Qualifica.Contributi.CtrLavoratore = Libreria.FunzioniNumeriche.AggiungiValore(DipendenteCorrente.Qualifica.Contributi.CtrLavoratore, (decimal)0.17);
                        }
                    }
                }

                DateTime dataIni = new DateTime(AnnoCorrente, MeseCorrente, 1);

                if (!Libreria.FunzioniNumeriche.IsNullOrZero(enti.IdFondoSolidarietaINPS) || (Libreria.FunzioniNumeriche.IsNullOrZero(DipendenteCorrente.Qualifica.Contributi.CtrCig) && AnnoCorrente >= 2016) || swDitteDiSosteniamo)
                {
                    if (!Libreria.FunzioniNumeriche.IsNullOrZero(enti.IdFondoSolidarietaINPS) && DipendenteCorrente.Qualifica.QualificaAssicurativa != "3" && DipendenteCorrente.Qualifica.QualificaAssicurativa != "9" && !Libreria.FunzioniNumeriche.IsNullOrZero(enti.ForzaSemestrePrecedente) && AttivitaCorrente.TipoPaghe != "P")
                    {
                        // For funds 4 and 5, fixed-term rapports pay no fund contribution.
                        bool swFondoSolidarieta = true;
                        if (enti.IdFondoSolidarietaINPS == 4 || enti.IdFondoSolidarietaINPS == 5)
                        {
                            if (!Libreria.FunzioniNumeriche.IsNullOrZero(DipendenteCorrente.RapportoLavoro.DataTerminePrevista))
                                swFondoSolidarieta = false;
                        }
                        if (swFondoSolidarieta)
                        {
                            // ContributoFondo with kind 1 gives the employer rate added to CIG,
                            // and kind 3 gives the worker rate added to CtrLavoratore.
                            DipendenteCorrente.Qualifica.Contributi.CtrCig = Libreria.FunzioniNumeriche.AggiungiValore(DipendenteCorrente.Qualifica.Contributi.CtrCig, LibreriaPaghe.DataAccess.LibreriaPagheProvider.ContributoFondo(DipendenteCorrente.Qualifica.Id, dataIni, enti.ForzaSemestrePrecedente, swIscrittoApprendistato, enti.IdFondoSolidarietaINPS, enti.CodAutorizzazione, 1));
                            DipendenteCorrente.Qualifica.Contributi.CtrLavoratore = Libreria.FunzioniNumeriche.AggiungiValore(DipendenteCorrente.Qualifica.Contributi.CtrLavoratore, LibreriaPaghe.DataAccess.LibreriaPagheProvider.ContributoFondo(DipendenteCorrente.Qualifica.Id, dataIni, enti.ForzaSemestrePrecedente, swIscrittoApprendistato, enti.IdFondoSolidarietaINPS, enti.CodAutorizzazione, 3));
                            // The only path here has already excluded fund 5 fixed-term rapports
                            // through swFondoSolidarieta.
                            if (enti.IdFondoSolidarietaINPS == 5 && !Libreria.FunzioniNumeriche.IsNullOrZero(DipendenteCorrente.RapportoLavoro.DataTerminePrevista))
                            {
                                DipendenteCorrente.Qualifica.Contributi.CtrCig = DipendenteCorrente.Qualifica.Contributi.CtrCig - (decimal)0.8;
                                DipendenteCorrente.Qualifica.Contributi.CtrLavoratore = DipendenteCorrente.Qualifica.Contributi.CtrLavoratore - (decimal)0.27;
                            }
                        }
                    }
                }

                // The total is rebuilt from scratch every time, and null components are skipped.
                // Marche is added only after the reductions, so it is never reduced.
                DipendenteCorrente.Qualifica.Contributi.CtrTotale = (decimal)0;
                if (DipendenteCorrente.Qualifica.Contributi.CtrIvs != null)
                    DipendenteCorrente.Qualifica.Contributi.CtrTotale += (decimal)DipendenteCorrente.Qualifica.Contributi.CtrIvs;
                if (DipendenteCorrente.Qualifica.Contributi.CtrDs != null)
                    DipendenteCorrente.Qualifica.Contributi.CtrTotale += (decimal)DipendenteCorrente.Qualifica.Contributi.CtrDs;
                if (DipendenteCorrente.Qualifica.Contributi.CtrTfr != null)
                    DipendenteCorrente.Qualifica.Contributi.CtrTotale += (decimal)DipendenteCorrente.Qualifica.Contributi.CtrTfr;
                if (DipendenteCorrente.Qualifica.Contributi.CtrCuaf != null)
                    DipendenteCorrente.Qualifica.Contributi.CtrTotale += (decimal)DipendenteCorrente.Qualifica.Contributi.CtrCuaf;
                if (DipendenteCorrente.Qualifica.Contributi.CtrCig != null)
                    DipendenteCorrente.Qualifica.Contributi.CtrTotale += (decimal)DipendenteCorrente.Qualifica.Contributi.CtrCig;
                if (DipendenteCorrente.Qualifica.Contributi.CtrMalattia != null)
                    DipendenteCorrente.Qualifica.Contributi.CtrTotale += (decimal)DipendenteCorrente.Qualifica.Contributi.CtrMalattia;
                if (DipendenteCorrente.Qualifica.Contributi.CtrMaternita != null)
                    DipendenteCorrente.Qualifica.Contributi.CtrTotale += (decimal)DipendenteCorrente.Qualifica.Contributi.CtrMaternita;

                // The overall rate also includes the two extra rates. It is taken before any
                // reduction below, so it stays unreduced.
                DipendenteCorrente.Qualifica.Contributi.CtrComplessivo = DipendenteCorrente.Qualifica.Contributi.CtrTotale;
                if (DipendenteCorrente.Qualifica.Contributi.CtrAggiuntivo1 != null)
                    DipendenteCorrente.Qualifica.Contributi.CtrComplessivo += (decimal)DipendenteCorrente.Qualifica.Contributi.CtrAggiuntivo1;
                if (DipendenteCorrente.Qualifica.Contributi.CtrAggiuntivo2 != null)
                    DipendenteCorrente.Qualifica.Contributi.CtrComplessivo += (decimal)DipendenteCorrente.Qualifica.Contributi.CtrAggiuntivo2;

                // Calcola riduzione
                if ((DipendenteCorrente.Qualifica.PercentualeEsenzioneInps != null) && (DipendenteCorrente.Qualifica.PercentualeEsenzioneInps != 0))
                {
                    switch (DipendenteCorrente.Qualifica.CodiceEsenzioneInps)
                    {
                        case "L707":
                        case "L710":
                        case "L713":
                        case "H100":
                        case "H101":
                        case "S189":
                            // For these codes the reduction is the exemption percentage itself,
                            // left in AliquotaRiduzione, and the total is not changed here.
                            DipendenteCorrente.Qualifica.Contributi.AliquotaRiduzione = (decimal)DipendenteCorrente.Qualifica.PercentualeEsenzioneInps;
                            break;
                        case "R830":
                        case "R790":
                        case "R800":
                        case "R810":
                        case "C925":
                        case "R900":
                            // For these codes the reduction is a share of the whole total. With a
                            // total of 30.00 and 50 percent it is 15.00.
                            DipendenteCorrente.Qualifica.Contributi.AliquotaRiduzione = Math.Round(DipendenteCorrente.Qualifica.Contributi.CtrTotale * (decimal)DipendenteCorrente.Qualifica.PercentualeEsenzioneInps / 100, 2);
                            break;
                        case "L196":
                        case "L194":
                            if (DipendenteCorrente.Qualifica.TipoContribuzione == "55")
                            {
                                // For contribution type 55 half of the employer share is removed
                                // from the total first, and the reduction is then computed on what
                                // remains.
                                Decimal arrotondato = Math.Round((ToDecimal(DipendenteCorrente.Qualifica.Contributi.CtrTotale) - ToDecimal(DipendenteCorrente.Qualifica.Contributi.CtrLavoratore)) * 50 / 100, 2);
                                DipendenteCorrente.Qualifica.Contributi.CtrTotale -= arrotondato;
                            }
                            DipendenteCorrente.Qualifica.Contributi.AliquotaRiduzione = Math.Round((ToDecimal(DipendenteCorrente.Qualifica.Contributi.CtrTotale) - ToDecimal(DipendenteCorrente.Qualifica.Contributi.CtrLavoratore)) * ToDecimal(DipendenteCorrente.Qualifica.PercentualeEsenzioneInps) / 100, 2);
                            break;
                        default:
                            // By default the reduction is a share of the employer share net of the
                            // fund contribution. It is subtracted from the total straight away and
                            // then reset to 0. With total 30, worker 9, fund 0.3 and 100 percent,
                            // the total drops by 20.70.
                            DipendenteCorrente.Qualifica.Contributi.AliquotaRiduzione = (ToDecimal(DipendenteCorrente.Qualifica.Contributi.CtrTotale) - ToDecimal(DipendenteCorrente.Qualifica.Contributi.CtrLavoratore));
                            DipendenteCorrente.Qualifica.Contributi.AliquotaRiduzione -= LibreriaPaghe.DataAccess.LibreriaPagheProvider.ContributoFondo(DipendenteCorrente.Qualifica.Id, dataIni, enti.ForzaSemestrePrecedente, swIscrittoApprendistato, enti.IdFondoSolidarietaINPS, enti.CodAutorizzazione, 2);
                            DipendenteCorrente.Qualifica.Contributi.AliquotaRiduzione = Math.Round(DipendenteCorrente.Qualifica.Contributi.AliquotaRiduzione * ToDecimal(DipendenteCorrente.Qualifica.PercentualeEsenzioneInps) / 100, 2);
                            DipendenteCorrente.Qualifica.Contributi.CtrTotale -= DipendenteCorrente.Qualifica.Contributi.AliquotaRiduzione;
                            DipendenteCorrente.Qualifica.Contributi.AliquotaRiduzione = 0;
                            break;
                    }
                }

                if (!string.IsNullOrEmpty(enti.DATipoAgevolazione))
                {
                    decimal percentualeDA = 0;
                    if (enti.DATipoAgevolazione == "M") 
                        percentualeDA = 75;
                    if (enti.DATipoAgevolazione == "S") 
                        percentualeDA = 68;

                    if (percentualeDA != 0)
                    {
                        // For the DA relief types, M removes 75 percent and S removes 68 percent
                        // of the employer share less 0.30. With total 30 and worker 9 under M,
                        // that is 20.70 * 0.75 = 15.53.
                        DipendenteCorrente.Qualifica.Contributi.AliquotaRiduzione = Math.Round((ToDecimal(DipendenteCorrente.Qualifica.Contributi.CtrTotale) - ToDecimal(DipendenteCorrente.Qualifica.Contributi.CtrLavoratore) - (decimal)0.30) * percentualeDA / 100, 2);
                        // When the worker rate is above the total, the DA reduction is based on
                        // the total and the INPS exemption percentage instead.
                        if (DipendenteCorrente.Qualifica.Contributi.CtrLavoratore > DipendenteCorrente.Qualifica.Contributi.CtrTotale)
                            DipendenteCorrente.Qualifica.Contributi.AliquotaRiduzione = Math.Round(((ToDecimal(DipendenteCorrente.Qualifica.Contributi.CtrTotale)) * ToDecimal(DipendenteCorrente.Qualifica.PercentualeEsenzioneInps) / 100), 2);
                        // With code L196 the DA reduction stays in AliquotaRiduzione rather than
                        // being taken off the total.
                        if (DipendenteCorrente.Qualifica.CodiceEsenzioneInps != "L196")
                        {
                            if (DipendenteCorrente.Qualifica.Contributi.AliquotaRiduzione > 0)
                                DipendenteCorrente.Qualifica.Contributi.CtrTotale -= DipendenteCorrente.Qualifica.Contributi.AliquotaRiduzione;
                            DipendenteCorrente.Qualifica.Contributi.AliquotaRiduzione = 0;
                        }
                    }
                }
                DipendenteCorrente.Qualifica.Contributi.CtrTotale += DipendenteCorrente.Qualifica.Contributi.CtrMarche;

                // Buffer[116] is filled from 2021 on for every employee, and before 2021 only when
                // DipendenteInTRIE or DipendenteInACAS holds. Otherwise it keeps whatever value it
                // already had.
                if (!(AnnoCorrente < 2021 && !DipendenteInTRIE()) || DipendenteInACAS())
                {
                    // Buffer[116] starts from the employer's share of the total rate (total minus
                    // worker rate) less 0.50. For example, a total of 32.00 and a worker rate of
                    // 9.19 give 22.81 - 0.50 = 22.31.
                    DipendenteCorrente.Buffer[116] = Math.Round((ToDecimal(DipendenteCorrente.Qualifica.Contributi.CtrTotale)) - (ToDecimal(DipendenteCorrente.Qualifica.Contributi.CtrLavoratore)), 2) - (decimal)0.50;
                    // The fund contribution from ContributoFondo with kind 2 is taken off the
                    // employer share here, in the same way the default reduction case removes it
                    // before applying the exemption.
                    DipendenteCorrente.Buffer[116] = DipendenteCorrente.Buffer[116] - LibreriaPaghe.DataAccess.LibreriaPagheProvider.ContributoFondo(DipendenteCorrente.Qualifica.Id, dataIni, enti.ForzaSemestrePrecedente, swIscrittoApprendistato, enti.IdFondoSolidarietaINPS, enti.CodAutorizzazione, 2);
                    // A further 0.50 comes off unless the qualification is marked as exempt; a
                    // null flag counts as not exempt.
                    if (DipendenteCorrente.Qualifica.swEsenzioneFPTfr == null || DipendenteCorrente.Qualifica.swEsenzioneFPTfr == false)
                        DipendenteCorrente.Buffer[116] = DipendenteCorrente.Buffer[116] - (decimal)0.50;

                    if (!string.IsNullOrEmpty(DipendenteCorrente.Qualifica.CodiceEnpals))
                    {
                        // For ENPALS workers a fixed coefficient is added to Buffer[116], reduced
                        // by the INPS exemption percentage rounded to cents. With a 50 percent
                        // exemption, 23.81 - 11.91 = 11.90 is added.
                        decimal coefEnpals = (decimal)23.81;
                        if (!Libreria.FunzioniNumeriche.IsNullOrZero(DipendenteCorrente.Qualifica.PercentualeEsenzioneInps))
                            coefEnpals = coefEnpals - Libreria.FunzioniNumeriche.Arrotonda(coefEnpals * (decimal)DipendenteCorrente.Qualifica.PercentualeEsenzioneInps / 100, 2);
                        DipendenteCorrente.Buffer[116] += coefEnpals;
                    }
                }
            }

            // Buffer slots 1 to 10 and 13 to 19 receive Minimi.Valori 0 to 16 in order, with slots
            // 11 and 12 holding hours and the daily divisor. Valori needs at least 17 entries.
            DipendenteCorrente.Buffer[1] = DipendenteCorrente.Minimi.Valori[0];
            DipendenteCorrente.Buffer[2] = DipendenteCorrente.Minimi.Valori[1];
            DipendenteCorrente.Buffer[3] = DipendenteCorrente.Minimi.Valori[2];
            DipendenteCorrente.Buffer[4] = DipendenteCorrente.Minimi.Valori[3];
            DipendenteCorrente.Buffer[5] = DipendenteCorrente.Minimi.Valori[4];
            DipendenteCorrente.Buffer[6] = DipendenteCorrente.Minimi.Valori[5];
            DipendenteCorrente.Buffer[7] = DipendenteCorrente.Minimi.Valori[6];
            DipendenteCorrente.Buffer[8] = DipendenteCorrente.Minimi.Valori[7];
            DipendenteCorrente.Buffer[9] = DipendenteCorrente.Minimi.Valori[8];
            DipendenteCorrente.Buffer[10] = DipendenteCorrente.Minimi.Valori[9];
            DipendenteCorrente.Buffer[11] = DipendenteCorrente.OreContrattuali;
            if (!Libreria.FunzioniNumeriche.IsNullOrZero(DipendenteCorrente.Contratto.DivisoreGiornaliero))
                DipendenteCorrente.Buffer[12] = DipendenteCorrente.Contratto.DivisoreGiornaliero.Value;
            DipendenteCorrente.Buffer[13] = DipendenteCorrente.Minimi.Valori[10];
            DipendenteCorrente.Buffer[14] = DipendenteCorrente.Minimi.Valori[11];
            DipendenteCorrente.Buffer[15] = DipendenteCorrente.Minimi.Valori[12];
            DipendenteCorrente.Buffer[16] = DipendenteCorrente.Minimi.Valori[13];
            DipendenteCorrente.Buffer[17] = DipendenteCorrente.Minimi.Valori[14];
            DipendenteCorrente.Buffer[18] = DipendenteCorrente.Minimi.Valori[15];
            DipendenteCorrente.Buffer[19] = DipendenteCorrente.Minimi.Valori[16];
            DipendenteCorrente.Buffer[39] = DipendenteCorrente.OreRetribuibiliMese;
            DipendenteCorrente.Buffer[40] = DipendenteCorrente.GiorniRetribuibiliMese;
            DipendenteCorrente.Buffer[81] = DipendenteCorrente.Minimi.RetribuzioneOraria;
            DipendenteCorrente.Buffer[82] = DipendenteCorrente.Minimi.RetribuzioneGiornaliera;
            DipendenteCorrente.Buffer[83] = DipendenteCorrente.Minimi.RetribuzioneMensile;
            DipendenteCorrente.Buffer[84] = DipendenteCorrente.Minimi.RetribuzioneRateo;
            DipendenteCorrente.Buffer[85] = DipendenteCorrente.CoefficienteMensilizzazioneGiorni;
            DipendenteCorrente.Buffer[86] = DipendenteCorrente.CoefficienteMensilizzazioneOre;
            if (!Libreria.FunzioniNumeriche.IsNullOrZero(DipendenteCorrente.DataLicenziamento))
                DipendenteCorrente.Buffer[94] = (decimal)((DateTime)DipendenteCorrente.DataLicenziamento).Subtract(DipendenteCorrente.DataAssunzione).Days + 1;
            else
            {
                DateTime dataIniziale;
                DateTime datafinale;
                Libreria.InfoGlobali.DateMese(MeseCorrente, AnnoCorrente, out dataIniziale, out datafinale);
                DipendenteCorrente.Buffer[94] = (decimal)datafinale.Subtract(DipendenteCorrente.DataAssunzione).Days + 1;
            }
            // Slot 95 holds the CIG ceiling amount. Other slots hold part-time data (98 and 99)
            // and the month's payable hours (113), which the theoretical pay block reads back.
            DipendenteCorrente.Buffer[95] = ImportoMassimaleCig();
            DipendenteCorrente.Buffer[98] = DipendenteCorrente.PercentualePartTime;
            if (DipendenteCorrente.Rapportolavorovarianti.OrePartTime != null)
                DipendenteCorrente.Buffer[99] = DipendenteCorrente.Rapportolavorovarianti.OrePartTime.Value;
            DipendenteCorrente.Buffer[113] = DipendenteCorrente.OreRetribuibiliMese;

            // Calcola valori contrattuali e retributivi
            foreach (ElementiRetributivi el in DipendenteCorrente.Minimi.ElementiRetributivi.Where(x => x.IndiceCalcolo >= 150))
            {
                if (el.Quantita != 0)
                    DipendenteCorrente.Buffer[el.IndiceCalcolo] = Math.Round(el.Valore / (decimal)el.Quantita, 2);
                else
                {
                    if (el.ValoreMensile != 0)
                        DipendenteCorrente.Buffer[el.IndiceCalcolo] = el.ValoreMensile;
                    else
                        DipendenteCorrente.Buffer[el.IndiceCalcolo] = el.Valore;
                }
            }
            foreach (ElementiRetributivi el in DipendenteCorrente.Minimi.ElementiContrattuali.Where(x => x.IndiceCalcolo >= 150))
            {
                if (el.Quantita != 0)
                    DipendenteCorrente.Buffer[el.IndiceCalcolo] = Math.Round(el.Valore / (decimal)el.Quantita, 2);
                else
                {
                    if (el.ValoreMensile != 0)
                        DipendenteCorrente.Buffer[el.IndiceCalcolo] = el.ValoreMensile;
                    else
                        DipendenteCorrente.Buffer[el.IndiceCalcolo] = el.Valore;
                }
            }
            if (!Libreria.FunzioniNumeriche.IsNullOrZero(DipendenteCorrente.ImportoExtra))
                DipendenteCorrente.Buffer[106] = DipendenteCorrente.ImportoExtra.Value;
            // The solidarity severance accrual is the history total plus this year's amount,
            // revalued when the month's coefficient is above 1, minus recoveries. Slot 115 is
            // written only when the result is non-zero.
            decimal accantoSol = DatoStorico(StoricoCedolini, "AccantonamentoTfrSolidarieta");
            if (!Libreria.FunzioniNumeriche.IsNullOrZero(DipendenteCorrente.Datiannuali.AccantonamentoSolidarieta))
            {
                if (DatiVigenti.CoefficientiRivalutazione[MeseCorrente] > 1)
                    accantoSol += Math.Round((decimal)DipendenteCorrente.Datiannuali.AccantonamentoSolidarieta * DatiVigenti.CoefficientiRivalutazione[MeseCorrente], 2);
                else accantoSol += (decimal)DipendenteCorrente.Datiannuali.AccantonamentoSolidarieta;
            }
            accantoSol -= DatoStorico(StoricoCedolini, "RecuperoTfrSolidarieta");
            if (accantoSol != 0)
                DipendenteCorrente.Buffer[115] = accantoSol;

            decimal accantoAzienda = Libreria.FunzioniNumeriche.ToDecimal(DipendenteCorrente.Datiannuali.AccantonamentoAzienda);
            // Slot 119 holds only this year's company accrual. Slot 117 is 70 percent of the net
            // accrued fund after history, IVS, advances and prepayments. For example, 10000 gives
            // 7000.00.
            DipendenteCorrente.Buffer[119] = accantoAzienda;
            accantoAzienda += DatoStorico(StoricoCedolini, "AccantonamentoTfrAzienda");
            accantoAzienda -= DatoStorico(StoricoCedolini, "ContributoIvsTfrAzienda");
            accantoAzienda -= DatoStorico(StoricoCedolini, "AnticipiTfr");
            accantoAzienda -= DatoStorico(StoricoCedolini, "AccontiTfr");
            DipendenteCorrente.Buffer[117] = Math.Round(accantoAzienda * 70 / 100, 2);

            // The counters run after the Buffer is filled and before the payslip fields are copied
            // over.
            CalcolaContatori();

            // Aggiona Cedolino Reale
            CedolinoCorrente.PercentualePartTime = DipendenteCorrente.PercentualePartTime;
            CedolinoCorrente.IdCentroCosto = DipendenteCorrente.Rapportolavorovarianti.IdCentroCosto;
            CedolinoCorrente.IdPosizioneInail = DipendenteCorrente.Rapportolavorovarianti.IdPosizioneInail;
            CedolinoCorrente.RetribuzioneOraria = DipendenteCorrente.Minimi.RetribuzioneOraria;
            CedolinoCorrente.RetribuzioneGiornaliera = DipendenteCorrente.Minimi.RetribuzioneGiornaliera;
            CedolinoCorrente.RetribuzioneMensile = DipendenteCorrente.Minimi.RetribuzioneMensile;

            // Crea lista paga
            CedolinoCorrente.ValoriPaga = new ObservableCollection<Model.Cedolinivaloripaga>();
            var elementiRetributivi = provider.CaricaElementiRetributivi();
            // A byte index caps the pay item list at 255 entries. Items missing from the catalogue
            // or marked as excluded from pay are skipped.
            for (byte i = 0; i < DipendenteCorrente.Minimi.ElementiRetributivi.Count(); i++)
            {
                var elementoVV = elementiRetributivi.FirstOrDefault(x => x.Id == DipendenteCorrente.Minimi.ElementiRetributivi[i].Id);
                if (elementoVV != null && !elementoVV.swEsclusioneRetribuzione)
                {
                    Model.Cedolinivaloripaga valorePaga = new Model.Cedolinivaloripaga();
                    if (elementoVV.IndiceCalcolo != null)
                        valorePaga.IndiceCalcolo = (byte)(elementoVV.IndiceCalcolo).Value;
                    valorePaga.Descrizione = elementoVV.Codice;
                    valorePaga.Valore = ConvertiValoreZero(DipendenteCorrente.Minimi.ElementiRetributivi[i].Valore);
                    if (InfoGlobali.LicenzaUso == "987" && AziendaCorrente.CodiceFiscale == "12345678901")
                        valorePaga.Valore = ConvertiValoreZero(DipendenteCorrente.Minimi.ElementiRetributivi[i].ValoreMensile);
                    CedolinoCorrente.ValoriPaga.Add(valorePaga);
                }
            }

            if (!Libreria.FunzioniNumeriche.IsNullOrZero(DipendenteCorrente.OreSettimanali))
            {
                switch (DipendenteCorrente.Rapportolavorovarianti.TipoOrarioSettimanale)
                {
                    case "5":
                        // The average daily hours divide weekly hours by 5, 6, or for "A" by the
                        // number of days with scheduled hours. Any other type leaves the field
                        // unchanged.
                        CedolinoCorrente.OrarioGiornalieroMedioContrattuale = DipendenteCorrente.OreSettimanali / 5;
                        break;
                    case "6":
                        CedolinoCorrente.OrarioGiornalieroMedioContrattuale = DipendenteCorrente.OreSettimanali / 6;
                        break;
                    case "A":
                        int giorniSettimana = 0;
                        if (!Libreria.FunzioniNumeriche.IsNullOrZero(DipendenteCorrente.Rapportolavorovarianti.OreDomenica))
                            giorniSettimana += 1;
                        if (!Libreria.FunzioniNumeriche.IsNullOrZero(DipendenteCorrente.Rapportolavorovarianti.OreLunedi))
                            giorniSettimana += 1;
                        if (!Libreria.FunzioniNumeriche.IsNullOrZero(DipendenteCorrente.Rapportolavorovarianti.OreMartedi))
                            giorniSettimana += 1;
                        if (!Libreria.FunzioniNumeriche.IsNullOrZero(DipendenteCorrente.Rapportolavorovarianti.OreMercoledi))
                            giorniSettimana += 1;
                        if (!Libreria.FunzioniNumeriche.IsNullOrZero(DipendenteCorrente.Rapportolavorovarianti.OreGiovedi))
                            giorniSettimana += 1;
                        if (!Libreria.FunzioniNumeriche.IsNullOrZero(DipendenteCorrente.Rapportolavorovarianti.OreVenerdi))
                            giorniSettimana += 1;
                        if (!Libreria.FunzioniNumeriche.IsNullOrZero(DipendenteCorrente.Rapportolavorovarianti.OreSabato))
                            giorniSettimana += 1;

                        if (giorniSettimana != 0)
                            CedolinoCorrente.OrarioGiornalieroMedioContrattuale = DipendenteCorrente.OreSettimanali / giorniSettimana;
                        break;
                }
            }

            // Calcola retribuzione presunta e cerca il minimale
            if (cedolinitipicorrente.Tipo == "O" && DipendenteCorrente.Buffer[113] != 00)
            {
                DateTime dataIniziale;
                DateTime datafinale;
                Libreria.InfoGlobali.DateMese(MeseCorrente, AnnoCorrente, out dataIniziale, out datafinale);
                decimal oreOrdinarieSettimana = 0;
                DateTime? dataFine = DipendenteCorrente.Rapportolavorovarianti.DataFine;
                if (!Libreria.FunzioniNumeriche.IsNullOrZero(DipendenteCorrente.DataLicenziamento))
                    dataFine = DipendenteCorrente.DataLicenziamento;

                // When the variant starts after the first of the month or ends before bridator last
                // day, hours are summed only over the covered days. Otherwise the month's payable
                // hours are used.
                if (DipendenteCorrente.Rapportolavorovarianti.Decorrenza > dataIniziale || dataFine < datafinale)
                {
                    var dataCorrenteCorrente = DipendenteCorrente.Rapportolavorovarianti.Decorrenza > dataIniziale ? DipendenteCorrente.Rapportolavorovarianti.Decorrenza : dataIniziale;
                    var datafine = dataFine < datafinale ? dataFine.Value : datafinale;
                    for (DateTime data = dataCorrenteCorrente; data <= datafine; data = data.AddDays(1))
                        oreOrdinarieSettimana += LibreriaPaghe.Varie.OreGiornaliere(DipendenteCorrente.Rapportolavorovarianti, data);
                }
                else
                    oreOrdinarieSettimana = DipendenteCorrente.Buffer[113];

                if (DipendenteCorrente.Rapportolavorovarianti.TipoRetribuzione == "M")
                {
                    if (oreOrdinarieSettimana != DipendenteCorrente.Buffer[113])
                        CedolinoCorrente.RetribuzioneTeorica = DipendenteCorrente.Minimi.RetribuzioneMensile / (decimal)DipendenteCorrente.Buffer[113] * (decimal)oreOrdinarieSettimana;
                    else
                        CedolinoCorrente.RetribuzioneTeorica = DipendenteCorrente.Minimi.RetribuzioneMensile;
                }
                else
                {
                    CedolinoCorrente.RetribuzioneTeorica = (decimal)DipendenteCorrente.Minimi.RetribuzioneOraria * (decimal)oreOrdinarieSettimana;
                    //Gestione Maggiorazione Minimo Edili
                    if (DipendenteCorrente.Contratto.swEdilizia && DipendenteCorrente.Qualifica.TipoMalattia == "O" && DipendenteCorrente.EnteEdile != null)
                    {
                        if (DipendenteCorrente.EnteEdile.CassaEdile.MaggiorazioneEdile == null)
                            DipendenteCorrente.EnteEdile.CassaEdile.MaggiorazioneEdile = (decimal)18.50;
                        //18,50 + 4,95 = 23.45
                        Decimal maggiorazione = (Decimal)1.2345 + (Decimal)DipendenteCorrente.Buffer[104] / 100;
                        CedolinoCorrente.RetribuzioneTeorica = CedolinoCorrente.RetribuzioneTeorica * maggiorazione;
                    }
                }

                // Theoretical pay is rounded to whole euros before it is compared with the
                // minimum.
                CedolinoCorrente.RetribuzioneTeorica = Math.Round((decimal)CedolinoCorrente.RetribuzioneTeorica, 0);
                CedolinoCorrente.OreLavorabili = oreOrdinarieSettimana;

                if (!Libreria.FunzioniNumeriche.IsNullOrZero(CedolinoCorrente.RetribuzioneTeorica))
                {
                    decimal minimale = (decimal)0;
                    if (!string.IsNullOrEmpty(DipendenteCorrente.Qualifica.TipoMinimale))
                    {
                        switch (DipendenteCorrente.Qualifica.TipoMinimale)
                        {
                            case "6":
                                minimale = DatiVigenti.MinimaleAgricoliDirigente;
                                break;
                            case "5":
                                minimale = DatiVigenti.MinimaleAgricoliImpiegati;
                                break;
                            case "4":
                                minimale = DatiVigenti.MinimaleDirigente;
                                break;
                            case "3":
                                minimale = DatiVigenti.MinimaleSoci;
                                break;
                            case "2":
                                minimale = DatiVigenti.MinimaleAgricoli;
                                break;
                            default:
                                minimale = DatiVigenti.MinimaleINPS;
                                break;
                        }
                    }
                    if (minimale != 0)
                    {
                        decimal giorniFreqMinimale = 0;
                        // When the period does not cover the whole calendar month, scheduled days
                        // outside datainizio and datafinale are counted and taken off the 26 days
                        // used for the minimum. This loop leaves oreOrdinarieSettimana holding the
                        // last day's hours.
                        if (DipendenteCorrente.datainizio.Day != 1 || DipendenteCorrente.datafine.Day != DateTime.DaysInMonth(AnnoCalendario, MeseCalendario))
                        {
                            DateTime dataInizialeCalendario;
                            DateTime dataFinaleCalendario;
                            Libreria.InfoGlobali.DateMese(MeseCalendario, AnnoCalendario, out dataInizialeCalendario, out dataFinaleCalendario);
                            DateTime dataCorrenteCorrente;
                            for (dataCorrenteCorrente = dataIniziale; dataCorrenteCorrente <= datafinale; dataCorrenteCorrente = dataCorrenteCorrente.AddDays(1))
                            {
                                oreOrdinarieSettimana = LibreriaPaghe.Varie.OreGiornaliere(DipendenteCorrente.Rapportolavorovarianti, dataCorrenteCorrente);
                                if (oreOrdinarieSettimana != 0)
                                {
                                    bool swGiorniLav = false;
                                    if (dataCorrenteCorrente < DipendenteCorrente.datainizio)
                                        swGiorniLav = true;
                                    if (dataCorrenteCorrente > DipendenteCorrente.datafine)
                                        swGiorniLav = true;
                                    if (swGiorniLav)
                                        giorniFreqMinimale++;
                                }
                            }
                        }
                        decimal zeroTripla = 0;
                        bool swCalcoloReale = false;
                        if (DipendenteCorrente.PercentualePartTime != 100)
                            swCalcoloReale = true;
                        if (!string.IsNullOrEmpty(DipendenteCorrente.Qualifica.TipoContribuzione) && (DipendenteCorrente.Qualifica.TipoContribuzione.StartsWith("G") || DipendenteCorrente.Qualifica.TipoContribuzione.StartsWith("H")))
                            swCalcoloReale = true;
                        if (!swCalcoloReale)
                            zeroTripla = Math.Round(minimale * (26 - giorniFreqMinimale), 2);
                        else
                        {
                            decimal oreContrattuali = 40;
                            if (DipendenteCorrente.Contratto.OreSettimanali != null)
                                oreContrattuali = DipendenteCorrente.Contratto.OreSettimanali.Value;
                            if (DipendenteCorrente.Rapportolavorovarianti.OreSettimanali != null)
                                oreContrattuali = DipendenteCorrente.Rapportolavorovarianti.OreSettimanali.Value;
                            // Part-time and G or H workers get an hourly minimum of daily minimum
                            // times 6 over contractual weekly hours. 50 * 6 / 40 = 7.50, which is
                            // then multiplied by the hours.
                            minimale = Math.Round(minimale * 6 / oreContrattuali, 2);
                            zeroTripla = Math.Round(minimale * oreOrdinarieSettimana, 0);
                        }
                        // For minimum type 2 on the full-time path, the agricultural minimum times
                        // a fixed 26 is used, ignoring uncovered days.
                        if (DipendenteCorrente.Qualifica.TipoMinimale == "2" && !swCalcoloReale)
                            zeroTripla = Math.Round(DatiVigenti.MinimaleAgricoli * 26, 0);
                        // Theoretical pay is only ever raised to the minimum, never lowered.
                        if (CedolinoCorrente.RetribuzioneTeorica < zeroTripla)
                            CedolinoCorrente.RetribuzioneTeorica = zeroTripla;
                    }
                }
            }

            // In caso di assenza prolungata riporta come retribuzione il minimo.
            if (cedolinitipicorrente.Tipo == "O" && DipendenteCorrente.Buffer[113] == 00 && DipendenteCorrente.TipoLavoratoreStatisticoUniemens == "S000" && Libreria.FunzioniNumeriche.IsNullOrZero(CedolinoCorrente.RetribuzioneTeorica))
            {
                // For S000 workers with no payable hours and no theoretical pay yet, the monthly
                // minimum rounded to whole euros is used instead.
                CedolinoCorrente.RetribuzioneTeorica = DipendenteCorrente.Minimi.RetribuzioneMensile;
                CedolinoCorrente.RetribuzioneTeorica = Math.Round((decimal)CedolinoCorrente.RetribuzioneTeorica, 0);
            }
        }
    }
}

namespace CalcoloCedolini.VVModel
{
    using CalcoloCedolini.DataAccess;
    using CalcoloCedolini.Model;
    using GestioneAnagrafica.DataAccess;
    using GestioneAnagrafica.Model;
    using Libreria;
    using Libreria.GestioneTabelle;
    using LibreriaPaghe;
    using LibreriaPaghe.CalcolaMinimi;
    using LibreriaPaghe.CalcolaMinimi.Model;
    using Presenze.DataAccess;
    using Presenze.Model;
    using Presenze.VVModel;
    using System;
    using System.Collections.ObjectModel;
    using System.ComponentModel;
    using System.Linq;
    using System.Runtime.CompilerServices;
    using System.Windows;
    using System.Windows.Controls;
    using Controlli;
    public partial class CalcoloCedoliniVVM: INotifyPropertyChanged
    {
        private decimal ImportoMassimaleCig()
        {
            // Only ordinary payslips for activities without a special pay type get a ceiling. A
            // result of 0 means no ceiling applies. The zero-hours check also prevents division by
            // zero below.
            if (CedolinitipiCorrente.Tipo != "O") // ordinario
                return 0;
            if (!String.IsNullOrEmpty(AttivitaCorrente.TipoPaghe))
                return 0;
            if (DipendenteCorrente.OreRetribuibiliMese == 0)
                return 0;

            // Monthly ceilings are turned into hourly ones by dividing by the employee's payable
            // monthly hours and rounding to two decimals. For example, 1300 / 173 gives 7.51.
            decimal MassimaleCig1 = Math.Round(DatiVigenti.MassimaleCig1 / DipendenteCorrente.OreRetribuibiliMese, 2);
            decimal MassimaleCig2 = Math.Round(DatiVigenti.MassimaleCig2 / DipendenteCorrente.OreRetribuibiliMese, 2);
            decimal LimiteMassimaleCig2 = Math.Round(DatiVigenti.LimiteMassimaleCig2 / DipendenteCorrente.OreRetribuibiliMese, 2);
            decimal RetribuzioneOraria = 0;
            // For part-time work the ceilings are recomputed from the source values, not from the
            // rounded hourly ones above, so the rounding is applied only once.
            if (DipendenteCorrente.PercentualePartTime != 100)
            {
                MassimaleCig1 = Math.Round((DatiVigenti.MassimaleCig1 * DipendenteCorrente.PercentualePartTime / 100) / DipendenteCorrente.OreRetribuibiliMese, 2);
                MassimaleCig2 = Math.Round((DatiVigenti.MassimaleCig2 * DipendenteCorrente.PercentualePartTime / 100) / DipendenteCorrente.OreRetribuibiliMese, 2);
                LimiteMassimaleCig2 = Math.Round((DatiVigenti.LimiteMassimaleCig2 * DipendenteCorrente.PercentualePartTime / 100) / DipendenteCorrente.OreRetribuibiliMese, 2);
            }
            // controllo se è edilizia o IL
            if (DipendenteCorrente.Contratto.swEdilizia || DipendenteCorrente.Contratto.Settore.Tipo == "IE" || DipendenteCorrente.Contratto.Settore.Tipo == "IL")
            {
                // Construction and the IE/IL sectors raise both ceilings by a fifth (× 12 / 10).
                // For example, 7.51 becomes 9.01. The limit that picks the band is left unchanged.
                MassimaleCig1 = Math.Round(MassimaleCig1 * 12 / 10, 2);
                MassimaleCig2 = Math.Round(MassimaleCig2 * 12 / 10, 2);
            }

            int tipomassimale = 1; // 1 = operaio  2 = impiegato

            // controllo livello
            RetribuzioneOraria = DipendenteCorrente.Minimi.RetribuzioneOraria;
            // Construction manual workers with a building fund are placed in a band by an adjusted
            // hourly wage compared with the hourly limit. Everyone else is compared on a monthly
            // basis below.
            if (DipendenteCorrente.Contratto.swEdilizia && DipendenteCorrente.Qualifica.TipoMalattia == "O" && DipendenteCorrente.EnteEdile != null)
            {
                // controllo gli operai
                RetribuzioneOraria = Math.Round(RetribuzioneOraria * (decimal)1.2345, 2);
                if (RetribuzioneOraria > LimiteMassimaleCig2) tipomassimale = 2;
            }
            else
            {
                // controllo gli impiegati
                LimiteMassimaleCig2 = DatiVigenti.LimiteMassimaleCig2;
                // This replaces the hourly limit set above with a monthly one. A part-time
                // percentage of 0 keeps the full monthly limit, while 100 gives the same value.
                if (DipendenteCorrente.PercentualePartTime != 0) LimiteMassimaleCig2 = Math.Round(DatiVigenti.LimiteMassimaleCig2 * DipendenteCorrente.PercentualePartTime / 100, 2);
                decimal RetribuzioneMensile = DipendenteCorrente.Minimi.RetribuzioneMensile;
                // The extra annual amount is spread over 12 months.
                if (DipendenteCorrente.Rapportolavorovarianti.RateoAggiuntivo is not null)  RetribuzioneMensile += (decimal)DipendenteCorrente.Rapportolavorovarianti.RateoAggiuntivo / 12;
                // Each month's pay beyond the twelfth adds one more monthly accrual. For example,
                // with 14 monthly payments, 2 × RetribuzioneRateo is added.
                if (DipendenteCorrente.Contratto.NumeroMensilita is not null && DipendenteCorrente.Contratto.NumeroMensilita > 12)
                {
                    RetribuzioneMensile += DipendenteCorrente.Minimi.RetribuzioneRateo * ((decimal)DipendenteCorrente.Contratto.NumeroMensilita - 12);
                }
                if (RetribuzioneMensile > LimiteMassimaleCig2) tipomassimale = 2;
            }
            // The hourly figure is capped only after this scaling, so the band choice above uses
            // the unscaled value while the cap compares the scaled one.
            RetribuzioneOraria = FunzioniNumeriche.Arrotonda(RetribuzioneOraria * (decimal)0.75328, 2);
            if (tipomassimale == 2)
            {
                // The cap is one-sided: a lower wage is returned as it is, and a higher one is
                // clipped to the ceiling of bridator band.
                if (RetribuzioneOraria > MassimaleCig2)
                    RetribuzioneOraria = MassimaleCig2;
            }
            else
            {
                if (RetribuzioneOraria > MassimaleCig1)
                    RetribuzioneOraria = MassimaleCig1;
            }

            return RetribuzioneOraria;
        }

        /// <summary>
        /// Absorbable extra pay is reduced by any level increment for the month, but only while the
        /// payslip is still unsaved (Id 0).
        /// </summary>
        private void ControlloSuperminimoAssorbibile(int? idprovincia)
        {
            if (DipendenteCorrente.Rapportolavorovarianti.IdLivello.IsNullOrZero()) 
                return; // se non ha il livello non può avere il superminimo
            // If no absorbable element exists, ERS is null and ValoreMensile below would throw.
            // The checks that follow only cover termination and hiring dates.
            ElementiRetributivi ERS = DipendenteCorrente.Minimi.ElementiRetributivi.FirstOrDefault(x => x.swAssorbibile);
            if (CedolinoCorrente.Id == 0)
            {
                InfoGlobali.DateMese(MeseCorrente, AnnoCorrente, out DateTime datada, out DateTime dataa);
                // controllo se data licenziamento è minore del mese da calcolare allora non deve fare il controllo
                if (!DipendenteCorrente.RapportoLavoro.DataLicenziamento.IsNullOrZero())
                    if (DipendenteCorrente.RapportoLavoro.DataLicenziamento.Value < datada)
                        return;
                // se l'assunzione risulta nel mese
                if (DipendenteCorrente.RapportoLavoro.DataAssunzione >= datada && DipendenteCorrente.RapportoLavoro.DataAssunzione <= dataa)
                    return;
                decimal ValoreMensile = ERS.ValoreMensile;
                decimal Valore = CalcolaMinimi.CalcolaIncrementoLivello(DipendenteCorrente.Rapportolavorovarianti.IdLivello, datada, ERS.Id, DipendenteCorrente.RapportoLavoro.Id, idprovincia);
                if (Valore > 0)
                {
                    // The extra pay never goes below zero: an increment larger than it wipes it
                    // out, and the part that does not fit is not carried anywhere.
                    if (Valore <= ValoreMensile) 
                        ValoreMensile -= Valore;
                    else
                        ValoreMensile = 0;
                    ERS.ValoreMensile = ValoreMensile;
                    int idprec = DipendenteCorrente.IdRapportolavoroVarianti;
                    // Saving may create a new variant record. The cached employee list is
                    // repointed from the old id to the new one so the two stay in step.
                    DipendenteCorrente.IdRapportolavoroVarianti = provider.AggiornaSuperminimo(DipendenteCorrente, datada, ERS);
                    if (idprec != DipendenteCorrente.IdRapportolavoroVarianti && ListaDipendenti != null && ListaDipendenti.Count() != 0)
                        ListaDipendenti.First(x => x.IdRapportolavoroVarianti == idprec).IdRapportolavoroVarianti = DipendenteCorrente.IdRapportolavoroVarianti;
                    if (DipendenteCorrente.Rapportolavorovarianti is not null && DipendenteCorrente.Rapportolavorovarianti.OreSettimanali.IsNullOrZero()) 
                        DipendenteCorrente.Rapportolavorovarianti.OreSettimanali = DipendenteCorrente.Contratto.OreSettimanali;
                    // Minimums are recomputed after the variant changes, so later calculations see
                    // the reduced extra pay.
                    DipendenteCorrente.Minimi = CalcolaMinimi.Calcola(DipendenteCorrente.IdRapportolavoroVarianti, LibreriaPaghe.CalcolaMinimi.TipoCalcolo.Cedolino, AnnoCorrente, MeseCorrente, idprovincia);
                    CedolinoCorrente.IdRapportoLavoroVarianti = DipendenteCorrente.IdRapportolavoroVarianti;
                }
            }
        }

        /// <summary>
        /// Returns the number of seniority increments applied for the month. A result of 0 covers
        /// every skip case as well as a payslip that is already saved.
        /// </summary>
        private int ControlloScatti()
        {
            if (DipendenteCorrente.Contratto.swEdilizia && DipendenteCorrente.Qualifica.TipoMalattia == "O")
                return 0; // edilizia operai nessuno scatto
            if (DipendenteCorrente.Rapportolavorovarianti.IdLivello.IsNullOrZero())
                return 0; // se non ha il livello non può avere i scatti
            if (LibreriaPaghe.Varie.swApprendista(DipendenteCorrente.Qualifica.QualificaAssicurativa))
                return 0; // non fa gli scatti
            int aggiornati = 0;
            if (CedolinoCorrente.Id == 0)
            {
                InfoGlobali.DateMese(MeseCorrente, AnnoCorrente, out DateTime datada, out DateTime dataa);
                // controllo se data licenziamento è minore del mese da calcolare allora non deve fare il controllo
                if (!DipendenteCorrente.RapportoLavoro.DataLicenziamento.IsNullOrZero())
                    if (DipendenteCorrente.RapportoLavoro.DataLicenziamento.Value < datada)
                        return 0;
                Scatti SC = provider.LeggiScatti(DipendenteCorrente);
                if (SC == null) return 0;
                // controllo se il dipendente ha già il massimo mese di scatti allora esco
                if (!DipendenteCorrente.Rapportolavorovarianti.NumeroScattiMaturati.IsNullOrZero())
                    if (DipendenteCorrente.Rapportolavorovarianti.NumeroScattiMaturati >= SC.MaxScatti) return 0;
                // nel caso d'assunzione se non c'è la prossima maturazione scatto gli formalizzo la prima maturazione scatto
                if (DipendenteCorrente.Rapportolavorovarianti.DataProssimoScatto.IsNullOrZero())
                {
                    // With no next-increment date, the first one is set to the hiring date, or to
                    // the increment start date if there is one, plus one interval. It is then
                    // moved to the first day of the following month unless it already falls on the
                    // 1st.
                    DateTime dataprossimo = DipendenteCorrente.DataAssunzione;
                    if (!DipendenteCorrente.Rapportolavorovarianti.DecorrenzaScatti.IsNullOrZero())
                        dataprossimo = (DateTime)DipendenteCorrente.Rapportolavorovarianti.DecorrenzaScatti;
                    dataprossimo = dataprossimo.AddMonths((int)SC.IntervalloScatti);
                    if (dataprossimo.Day != 1)
                    {
                        DateTime tempdate = new DateTime(dataprossimo.Year, dataprossimo.Month, 1);
                        // For example, hired 15 March with a 24-month interval: 15 March two years
                        // later becomes 1 April.
                        dataprossimo = tempdate.AddMonths(1);
                    }
                    DipendenteCorrente.Rapportolavorovarianti.DataProssimoScatto = dataprossimo;
                }
                // se la decorrenza degli scatti non è valorizzata oppure la decorrenza è minore di my allora procede, se invece la decorrenza è maggiore esce
                if (DipendenteCorrente.Rapportolavorovarianti.DecorrenzaScatti.IsNullOrZero() || DipendenteCorrente.Rapportolavorovarianti.DecorrenzaScatti <= datada)
                {
                    DateTime datacontrollo = (DateTime)DipendenteCorrente.Rapportolavorovarianti.DataProssimoScatto;
                    // If the next date plus a whole interval still falls before month end, at
                    // least one increment has been skipped. The user is warned and nothing is
                    // applied.
                    datacontrollo = datacontrollo.AddMonths((int)SC.IntervalloScatti);
                    if (datacontrollo < dataa)
                    {
                        MessageBox.Show("Attenzione riscontrata una incongruenza nella maturazione degli scatti del dipendente " + DipendenteCorrente.Anagrafica.RagionprineVane, InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
                        return 0;
                    }
                    // controllo ora se è necessario aggiornare gli scatti
                    if (DipendenteCorrente.Rapportolavorovarianti.DataProssimoScatto < dataa && (DipendenteCorrente.Rapportolavorovarianti.NumeroScattiMaturati.IsNullOrZero() || DipendenteCorrente.Rapportolavorovarianti.NumeroScattiMaturati < SC.MaxScatti))
                    {
                        aggiornati = provider.AggiornaScatti(DipendenteCorrente, datada, SC);
                        MessageBox.Show("Scatto aggiornato al dipendente " + DipendenteCorrente.Anagrafica.RagionprineVane, InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
                    }
                }
            }
            return aggiornati;
        }

        private void CreaPannello()
        {
            // Buttons are rebuilt from scratch. Their order is also the order the views appear in.
            Pannello.Svuota();
            // aggiungo il pannello indicatori
            Pannello.BottoneAttivo = "";
            Pannello.AggiungiBottone("Indicatori", RichiamoIndicatori, 100);
            if (CedolinitipiCorrente.Tipo == "O") // ordinario
            {
                // Only ordinary payslips get event or attendance views. Type P shows the
                // collaborator view through the events handler, and type D shows attendance only.
                switch (AttivitaCorrente.TipoPaghe)
                {
                    case "P":
                        Pannello.AggiungiBottone("Collaboratori", RichiamoEventi, 100);
                        break;
                    case "D":
                        Pannello.AggiungiBottone("Presenze", RichiamoPresenze, 100);
                        break;
                    default:
                        Pannello.AggiungiBottone("Eventi", RichiamoEventi, 100);
                        Pannello.AggiungiBottone("Presenze", RichiamoPresenze, 100);
                        break;
                }
            }
            Pannello.AggiungiBottone("VociAggiuntive", RichiamoVociAggiuntive, 100);
            Pannello.AggiungiBottone("Calcolo", RichiamoCalcolo, 100);
            Pannello.AggiungiBottone("Contributi", RichiamoContributi, 100);
            Pannello.AggiungiBottone("Tfr", RichiamoTfr, 100);
            Pannello.AggiungiBottone("Commesse", RichiamoCommesse, 100);
        }

        private void RichiamoIndicatori()
        {
            CalcolaContatoriCoefficienti();
            UCCalcoloCedoliniIndicatori UCccind = new UCCalcoloCedoliniIndicatori(this);
            FrameCalcolo.Children.Clear();
            FrameCalcolo.Children.Add(UCccind);
        }

        private void RichiamoEventi()
        {
            // controllo se azienda collaboratrice
            UIElement UCc = default!;
            if (AttivitaCorrente.TipoPaghe == "P")
                UCc = new UCCalcoloCedoliniCollaboratori(this);
            else
                UCc = new UCCalcoloCedoliniEventi(this);
            FrameCalcolo.Children.Clear();
            FrameCalcolo.Children.Add(UCc);
        }

        private void RichiamoPresenze()
        {
            DipendenteCorrente.swPannelloPresenze = true;
            UCCalcoloCedoliniPresenze UCccvo = new UCCalcoloCedoliniPresenze(this);
            // The control is built before attendance is reloaded and linked items are
            // recalculated.
            ControlloPresenzePannello();
            FrameCalcolo.Children.Clear();
            FrameCalcolo.Children.Add(UCccvo);
        }

        private void RichiamoVociAggiuntive()
        {
            ControlloPresenzePannello();
            AbilitaCommandVocicorpo();
            UCCalcoloCedoliniVociAggiuntive UCccva = new UCCalcoloCedoliniVociAggiuntive(this);
            this.UCccva = UCccva;
            FrameCalcolo.Children.Clear();
            FrameCalcolo.Children.Add(UCccva);
        }
        private void RichiamoCalcolo()
        {
            ControlloPresenzePannello();
            // If the calculation fails, the user is sent back to the events view instead of seeing
            // a partial result.
            if (!CalcoloCedolino())
            {
                RichiamoEventi();
                return;
            }
            UCCalcoloCedoliniCalcolo UCccc = new UCCalcoloCedoliniCalcolo(this);
            FrameCalcolo.Children.Clear();
            FrameCalcolo.Children.Add(UCccc);
        }

        private void ControlloPresenzePannello()
        {
            if (AttivitaCorrente.TipoPaghe == "P") // prestazioni occasionali
            {
                PresenzeVVM.ListaTotali = new ObservableCollection<PresenzeTotali>();
                CalcolaVociCollegate();
            }
            else
            {
                if (!DipendenteCorrente.swPresenze)
                {
                    if (CedolinitipiCorrente.Tipo == "A") // acconto
                        CalcolaVociCollegate();
                }
                else
                {
                    if (CedolinitipiCorrente.Tipo == "O") // Ordinario
                    {
                        // controllo che presenze è già stato caricato altrimenti lo carica
                        if (ListaPresenzeCedolino.Count() == 0) CaricaPresenze();
                        CalcolaVociCollegate();
                    }
                    else if (CedolinitipiCorrente.Tipo == "A") // Acconto
                    {
                        // calcolo le voci collegate
                        CalcolaVociCollegate();
                    }
                }
            }
        }
        private void RichiamoContributi()
        {
            UCCalcoloCedoliniContributi UCccco = new UCCalcoloCedoliniContributi(this);
            FrameCalcolo.Children.Clear();
            FrameCalcolo.Children.Add(UCccco);
        }

        private void RichiamoTfr()
        {
            CaricaProspettoTFR();
            UCCalcoloCedoliniTfr UCccT = new UCCalcoloCedoliniTfr(this);
            FrameCalcolo.Children.Clear();
            FrameCalcolo.Children.Add(UCccT);
        }

        public ObservableCollection<Cedolinicommesse> GetCedoliniCommesse(int idcedolino)
        {
            return provider.GetCedoliniCommesse(idcedolino);
        }

        public void RichiamoCommesse()
        {
            if (AttivitaCorrente.ListaEnti.FirstOrDefault(x => x.IdCasseEdili != null) != null) 
                Commesse = provider.GetCommesse((int)AttivitaCorrente.ListaEnti.First(x => x.IdCasseEdili != null).IdCasseEdili!, 
                    AziendaCorrente.Id, CedolinoCorrente.Id, CedolinitipiCorrente.MeseCompetenza);
            else 
                Commesse = provider.GetCommesseCoobbligato(AziendaCorrente.Id);
            if (CedolinoCorrente.CedoliniCommesse == null)
                CedolinoCorrente.CedoliniCommesse = new ObservableCollection<Cedolinicommesse>();
            UCCalcoloCedoliniCommesse UCcccc = new UCCalcoloCedoliniCommesse(this);
            FrameCalcolo.Children.Clear();
            FrameCalcolo.Children.Add(UCcccc);
        }

        public void RichiamoCedoliniDmag()
        {
            // If a check fails, the previously active button is restored, so the panel does not
            // highlight a view that was never shown.
            string pastcommand = Pannello.BottoneAttivo;
            bool swstop = false;
            // controllo se azienda collaboratrice o prestazione prima devo calcolare le presenze
            if(AttivitaCorrente.TipoPaghe != "P" && AttivitaCorrente.TipoPaghe != "D")
                ControlloPresenzePannello();
            if (!CalcoloCedolino())
            {
                swstop = true;
            }
            // The per-town breakdown needs worked days on the payslip, so a missing or zero value
            // blocks the view.
            if (CedolinoCorrente.GiorniLavorati.IsNullOrZero())
            {
                MessageBox.Show("Attenzione bisogna inserire prima le giornate lavorate.", InfoGlobali.TitoloMessaggio);
                swstop = true;
            }
            if (swstop)
            {
                Pannello.BottoneAttivo = pastcommand;
                return;
            }
            if(ListaComuni == null) ListaComuni = RicercaComuneProvider.ListaComuni;
            CedolinoCorrente.CedoliniDmag = provider.GetCedoliniDmag(CedolinoCorrente.Id);
            // The display code is built as "tax code-Cida" from the matching single-contact
            // entity. The entity is looked up twice, once for each part.
            foreach (Cedolinidmag record in  CedolinoCorrente.CedoliniDmag.Where(z => z.IdAziendeEntiReferenteUnico.HasValue)) 
                record.ReferenteUnico = DipendenteCorrente.EntePrevidenziale.ListaAziendeEntiReferenteUnico.FirstOrDefault(z => z.Id == record.IdAziendeEntiReferenteUnico)!.CodiceFiscale + "-" +
                    DipendenteCorrente.EntePrevidenziale.ListaAziendeEntiReferenteUnico.FirstOrDefault(z => z.Id == record.IdAziendeEntiReferenteUnico)!.Cida.ToString();
            var temp = (new UCCalcoloCedoliniDmag(this));
            CedolinoDmagCorrente = new CalcoloCedolini.Model.Cedolinidmag();
            FrameCalcolo.Children.Clear();
            FrameCalcolo.Children.Add(temp);
            swCedolinoDmagPartTime = false;
            if(DipendenteCorrente.PercentualePartTime != 100)
                swCedolinoDmagPartTime = true;
        }
        
        internal void SalvaDati()
        {
            // Attendance is checked again and written back before the final calculation, so the
            // saved figures match the current attendance.
            ControlloPresenzePannello(); // ricontrollo le presenze prima di fare i calcoli finali
            if (CedolinitipiCorrente.Tipo == "O")
                AggiornaPresenzeCedolino();
            if (!CalcoloCedolino())
                return;
            if (CedolinoCorrente.CedoliniDmag != null && CedolinoCorrente.CedoliniDmag.Count() > 0)
            {
                // A mismatch between the per-town total and the worked days only produces a
                // warning. Saving still goes ahead.
                if (CedolinoCorrente.CedoliniDmag.Sum(z => z.GiorniLavorati) != CedolinoCorrente.GiorniLavorati)
                    MessageBox.Show("Attenzione c'è una differenza tra le giornate lavorate e il dettaglio per comune.", InfoGlobali.TitoloMessaggio);
            }
            provider.SalvaDati(DipendenteCorrente, CedolinoCorrente, ListaPresenzeCedolino);
            // Listeners are notified only when the processing type is not N. Invoke throws if no
            // handler is attached.
            if (TipoElaborazione != "N")
                CedolinoCalcolatoEvent.Invoke(this, null);
        }
    }
}

namespace CalcoloCedolini.VVModel
{
    using System;
    using System.Linq;
    using System.Linq.Expressions;
    using CalcoloCedolini.VVModel;
    using System.ComponentModel;
    using CalcoloCedolini.Model;
    using System.Collections.ObjectModel;
    using System.Windows;
    using Presenze.VVModel;
    using Libreria;
    using LibreriaPaghe.CalcolaMinimi.Model;
    using Presenze.Model;
    using static System.Windows.MessageBox;
    using GestioneAnagrafica.Model;
    public partial class CalcoloCedoliniVVM : INotifyPropertyChanged
    {
        public void CalcolaVociCollegate()
        {
            // The flag set by the attendance panel suppresses one recalculation and is cleared at
            // once, so the next call runs normally.
            if (DipendenteCorrente.swPannelloPresenze)
            {
                DipendenteCorrente.swPannelloPresenze = false;
                return;
            }

            if (CedolinitipiCorrente.Tipo == "O") // solo sui cedolini ordinari
            {
                // calcola giorni, ore ordinari, straordinari e assenze (ore o giorni)
                CalcolaTempi();

                // Seasonal farm workers on ordinary payslips follow their own routine once times
                // are computed, and never reach the generic loop.
                if (DipendenteCorrente.swAgricoloOTD)
                {
                    // gestisce voci agricole
                    CalcolaVociCollegateAgricoli();
                    return;
                    
                }
            }

            // The list may be null on this path, unlike in the farm routine, which clears it
            // unguarded.
            if (ListaVocicorpoCollegate != null) ListaVocicorpoCollegate.Clear();
            AggiornaContatori();
            
            if (DipendenteCorrente.Struttura == null) return;

            ListaVociScartate = new ObservableCollection<Cedolinicorpo>();
            foreach (Vocipagaselezionivoci item in DipendenteCorrente.Struttura)
            {

                Vocipaga voce = DipendenteCorrente.Contratto.ListaVocipaga.FirstOrDefault(x => x.Id == item.IdVoce);
                // Types with multiplier type 7 are offered the pro-rated amount only while no
                // earlier payslip of the year carries a thirteenth-month amount, so it is never
                // proposed twice.
                if (voce.TipoMoltiplicatore == 7 && StoricoCedolini.Sum(x => x.TredicesimaMese) ==0)
                {
                    // The current payslip joins the history so that bridator own part-time percentage
                    // counts as one month in the grouping.
                    ObservableCollection<Cedolini> CedoliniStorici = new ObservableCollection<Cedolini>(StoricoCedolini) { CedolinoCorrente };

                    // Only payslips with a non-zero month coefficient count, grouped by part-time
                    // percentage; more than one group means the percentage changed during the
                    // year.
                    var ptVariabili = from Tstor in CedoliniStorici
                                      where Tstor.CoefficienteMensilita != null && Tstor.CoefficienteMensilita != 0
                                      group Tstor by Tstor.PercentualePartTime into grp
                                      select new { Percentuale = grp.Key, Quanti = grp.Count() };
                    if (ptVariabili.Count() > 1)
                    {
                        if (Show("ATTENZIONE! Dipendente con percentuali part-time diverse nell'anno! Vuoi il calcolo rapportato?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question) == MessageBoxResult.Yes)
                        {
                            decimal ImportoPT = 0;
                            // Each percentage is weighted by bridator number of months. With 6 months
                            // at 50 and 6 at 100 this gives 50*6/100 + 100*6/100 = 9.
                            decimal sommatore = ptVariabili.Sum(x => x.Percentuale.Value * x.Quanti / 100);
                            // The monthly pay is brought back to full time using the current
                            // percentage and divided by 12. With 1000 at 50%: 1000*100/50/12 =
                            // 166.67, and 166.67*9 rounds to 1500.00.
                            ImportoPT = DipendenteCorrente.Minimi.RetribuzioneMensile * 100 / CedolinoCorrente.PercentualePartTime.Value / 12;
                            ImportoPT= FunzioniNumeriche.Arrotonda(ImportoPT * sommatore,2);
                            AggiungiVocecorpoCollegataTredicesima(voce, ImportoPT);
                            AggiornaContatori();
                            // The pro-rated amount replaces every other link for this item, so the
                            // rest of the loop is skipped.
                            continue;
                        }
                    }
                }

                // ok stays null when no link applies, and only then is the item discarded. It is
                // false when the item was added, and true when a link existed but had no data,
                // which keeps the item out of the discarded list.
                bool? ok = null;
                // colleg. presenze per voce
                if (CedolinitipiCorrente.Tipo == "O") // solo sui cedolini ordinari
                {
                    if (voce.CollegamentoPresenze != null)
                    {
                        ok = false;
                        PresenzeTotali itm = PresenzeVVM.ListaTotali.FirstOrDefault(x => x.IdPresenzecodici == voce.CollegamentoPresenze);
                        if (itm != null)
                            AggiungiVocecorpoCollegata(voce, itm);
                        else ok = true;

                    }
                    else
                        if (item == DipendenteCorrente.Struttura[0])
                        {
                            ok = false;
                            PresenzeTotali itm = PresenzeVVM.ListaTotali.FirstOrDefault(x => x.IdPresenzecodici == 0);
                            if (voce.Tipo == "M" || (itm != null && itm.Valore != 0))
                                AggiungiVocecorpoCollegata(voce, itm);
                            else ok = true;
                        }
                }
                // colleg.elemento retributivo
                if (voce.CollegamentoElemento != null)
                {
                    ok = false;
                    ElementiRetributivi itel = DipendenteCorrente.Minimi.ElementiRetributivi.FirstOrDefault(x => x.Id == voce.CollegamentoElemento);
                    if (itel != null)
                        AggiungiVocecorpoCollegata(voce, itel);
                    else ok = true;
                }
                // This rule applies only to one employer's tax code and only on ordinary payslips.
                // Codes 91 and 92 load from the employee's stored refund amounts.
                if (AziendaCorrente.CodiceFiscale == "03564501215" && (CedolinitipiCorrente.Tipo == "O") && voce.TipoVoceAutomatica == null &&(voce.Codice == 91 || voce.Codice == 92))
                {
                    // km = 91, rimborso spese = 92, vengono caricati da database solo in caso di corretto
                    ok = false;
                    if (voce.Codice == 91 && DipendenteCorrente.RimborsoKm != 0)
                        AggiungiVocecorpoCollegata(voce, null, DipendenteCorrente.RimborsoKm, false);
                    else ok = true;
                    if (voce.Codice == 92 && DipendenteCorrente.RimborsoSpese != 0)
                        AggiungiVocecorpoCollegata(voce, DipendenteCorrente.RimborsoSpese, null, false);
                    else ok = true;
                }
                // voce calcolata

                if (CedolinitipiCorrente.MeseCompetenza >= 201210)   // da keymese in poi
                {
                        bool flagescluso = false;
                    if (CedolinoCorrente.ListaVociEscluse != null)
                        if (CedolinoCorrente.ListaVociEscluse.FirstOrDefault(z => z.IdVoce == voce.Id) != null)
                            flagescluso = true;

                    if (ok == null && !flagescluso)
                    {
                        decimal? imp = CalcolaCalcoliVoce(voce.CalcoliMoltiplicatore);
                        if (!(imp.IsNullOrZero()))
                        {
                            AggiungiVocecorpoCollegata(voce, null, null, true);
                            ok = false;
                        }
                    }
                }

                // ore giornaliere rapportate per voce
                if (!(voce.CollegamentoOreGiornaliere.IsNullOrZero()))
                {
                    ok = false;
                    decimal quantipres = 0;
                    // The count is the number of attendance days whose value reaches the item's
                    // daily-hours threshold.
                    foreach (global::Presenze.Model.Presenze pr in ListaPresenzeCedolino)
                    {
                        if (pr.Valore >= voce.CollegamentoOreGiornaliere) quantipres++;
                    }
                    if (quantipres != 0)
                        AggiungiVocecorpoCollegata(voce, quantipres);
                    else ok = true;
                }
                if (ok == null)
                {
                    ListaVociScartate.Add(new Cedolinicorpo 
                    {
                        Voce = voce, 
                        IdVoce = voce.Id
                    });
                }

                // Counters are refreshed after every item that has a multiplier type, so later
                // formulas see the amounts added before them.
                if (!voce.TipoMoltiplicatore.IsNullOrZero())
                {
                    AggiornaContatori();
                }
            }
            // Batch processing ("S") never shows dialogs.
            if (TipoElaborazione == "S") return;
            // The prompt appears only for a payslip not yet saved, and only once, because
            // swScartate is set before asking.
            if (CedolinoCorrente.Id == 0 && ListaVociScartate.Count != 0 && !CedolinoCorrente.swScartate)
            {
                // voci di struttura presenti in anagrafica paga, ma non collegate a presenze o elementi retributivi
                CedolinoCorrente.swScartate = true;
                if (Show("Vuoi la selezione delle voci non collegate presenti nella struttura?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.Yes) == MessageBoxResult.No) return;
                GestioneVociScartate();
            }
        }


        private void GestioneVociScartate()
        {
            var WPFVS = new WPFCalcoloCedoliniVociScartate(this);
            WPFVS.ShowDialog();
        }

        public void CalcolaVociCollegateAgricoli()
        {
            if (CedolinitipiCorrente.Tipo != "O" ) return;
            if (CedolinoCorrente.swTempiModificati != true)
                CedolinoCorrente.GiorniDetrazioni = (int)Math.Round((decimal)CedolinoCorrente.GiorniLavorati * 0.12m, 0);
            DipendenteCorrente.Buffer[37] = (decimal)CedolinoCorrente.GiorniLavorati;
            // If no paid days were entered, worked days are used, before the value is copied into
            // the buffer.
            if (CedolinoCorrente.GiorniRetribuiti.IsNullOrZero()) CedolinoCorrente.GiorniRetribuiti = CedolinoCorrente.GiorniLavorati;
            // Buffer 42 keeps the paid days as entered. The next line then forces paid days to
            // equal worked days.
            DipendenteCorrente.Buffer[42] = (decimal)CedolinoCorrente.GiorniRetribuiti;
            CedolinoCorrente.GiorniRetribuiti = CedolinoCorrente.GiorniLavorati;
            // Buffer 109 holds paid days from the history plus the current month.
            DipendenteCorrente.Buffer[109] = DatoStorico(StoricoCedolini, "GiorniRetribuiti");
            if (!CedolinoCorrente.GiorniRetribuiti.IsNullOrZero())
                DipendenteCorrente.Buffer[109] += (decimal)CedolinoCorrente.GiorniRetribuiti;


            ListaVocicorpoCollegate.Clear();
            ListaVociScartate = new ObservableCollection<Cedolinicorpo>();
            foreach (Vocipagaselezionivoci item in DipendenteCorrente.Struttura)
            {

                Vocipaga voce = DipendenteCorrente.Contratto.ListaVocipaga.FirstOrDefault(x => x.Id == item.IdVoce);
                bool? ok = null;
                // The default row uses worked days as multiplier, or worked hours for type "H"
                // items when those are set.
                Cedolinicorpo cedolinicorpo = new()
                {
                    Tipo = "C",
                    IdVoce = voce.Id,
                    Voce = voce,
                    Moltiplicatore = CedolinoCorrente.GiorniLavorati
                };
                if (voce.Tipo == "H" && !CedolinoCorrente.OreLavorate.IsNullOrZero()) cedolinicorpo.Moltiplicatore = CedolinoCorrente.OreLavorate;
                CalcolaVoce(cedolinicorpo);



                // colleg. presenze per voce
                if (voce.CollegamentoPresenze != null)
                {
                    // Here a missing attendance total still marks the item as handled, so it is
                    // never discarded.
                    ok = false;
                    if (this.PresenzeVVM.ListaTotali != null)
                    {
                        PresenzeTotali itpre = this.PresenzeVVM.ListaTotali.FirstOrDefault(x => x.IdPresenzecodici == voce.CollegamentoPresenze);
                        if (itpre != null)
                            AggiungiVocecorpoCollegata(voce, itpre);
                    }

                }
                else
                    if (item == DipendenteCorrente.Struttura[0])
                    {
                        // The first structure item without an attendance link always gets the
                        // precomputed row, even with a zero multiplier.
                        ok = false;
                        ListaVocicorpoCollegate.Add(cedolinicorpo);
                    }
                // voce calcolata
                bool flagescluso = false;
                if (CedolinoCorrente.ListaVociEscluse != null)
                    if (CedolinoCorrente.ListaVociEscluse.FirstOrDefault(z => z.IdVoce == voce.Id) != null)
                        flagescluso = true;

                if (ok == null && !flagescluso)
                {
                    decimal? imp = this.CalcolaCalcoliVoce(voce.CalcoliMoltiplicatore);
                    if (!(imp.IsNullOrZero()))
                    {
                        AggiungiVocecorpoCollegata(voce, null, null, true);
                        ok = false;

                    }
                }
                if (ok == null)
                    ListaVociScartate.Add(new Cedolinicorpo { Voce = voce, IdVoce = voce.Id });
            }
            if (CedolinoCorrente.Id == 0 && ListaVociScartate.Count != 0 && !CedolinoCorrente.swScartate)
            {
                // voci di struttura presenti in anagrafica paga, ma non collegate a presenze o elementi retributivi
                CedolinoCorrente.swScartate = true;
                if (Show("Vuoi la selezione delle voci non collegate presenti nella struttura?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.Yes) == MessageBoxResult.No) return;
                GestioneVociScartate();
            }
        }


    }
}

namespace CalcoloCedolini.VVModel
{
    using CalcoloCedolini.DataAccess;
    using CalcoloCedolini.Model;
    using System;
    using System.Collections.ObjectModel;
    using System.ComponentModel;
    using System.Linq;
    public partial class CalcoloCedoliniVVM : INotifyPropertyChanged
    {
        /// <summary>
        /// Recomputes the payslip's running counters from the opening annual values plus every
        /// payslip in StoricoCedolini, then stores the totals in DipendenteCorrente.Buffer and
        /// rebuilds InfoCedolini and NotaWeb, so it must run after the history and the current
        /// payslip are loaded.
        /// </summary>
        public void CalcolaContatori()
        {
            DateTime primogiornomeseCorrente;
            DateTime MESEAM;
            Libreria.InfoGlobali.DateMese(MeseCorrente, AnnoCorrente, out primogiornomeseCorrente, out MESEAM);
            // Both accrual counters start at zero because the history loop only adds and
            // subtracts, and running this twice without the reset would double the totals.
            CedolinoCorrente.Ratei13maResidui = 0;
            CedolinoCorrente.Ratei14maResidui = 0;
            // The 14th-month counter opens from the annual month count, while the 13th-month
            // counter always starts from zero.
            if ((DipendenteCorrente.Datiannuali.MesiQuattordicesima != null))
            {
                CedolinoCorrente.Ratei14maResidui = DipendenteCorrente.Datiannuali.MesiQuattordicesima;
            }
            CedolinoCorrente.FerieResidue = 0;
            if (!Libreria.FunzioniNumeriche.IsNullOrZero(DipendenteCorrente.Datiannuali.FerieResidue))
            {
                CedolinoCorrente.FerieResidue = DipendenteCorrente.Datiannuali.FerieResidue;
            }
            CedolinoCorrente.FerieMaturate = 0;
            CedolinoCorrente.FerieGodute = 0;
            CedolinoCorrente.FerieMese = 0;
            CedolinoCorrente.PermessiResidui = 0;
            if (!Libreria.FunzioniNumeriche.IsNullOrZero(DipendenteCorrente.Datiannuali.PermessiResidui))
            {
                CedolinoCorrente.PermessiResidui = DipendenteCorrente.Datiannuali.PermessiResidui;
            }
            CedolinoCorrente.PermessiMaturati = 0;
            CedolinoCorrente.PermessiGoduti = 0;
            CedolinoCorrente.PermessiMese = 0;
            // Runs after the resets and before the history loop, so whatever it sets on the
            // current payslip is in place when the totals below use it.
            CalcolaContatoriCoefficienti();

            Boolean cedolinomensileesistente = false;
            if (StoricoCedolini != null)
            {
                foreach (var item in StoricoCedolini)
                {
                    if (item.CoefficienteFerie != null)
                    {
                        CedolinoCorrente.FerieMaturate = CedolinoCorrente.FerieMaturate + item.CoefficienteFerie.Value;
                    }
                    if (item.CoefficientePermessi != null)
                    {
                        CedolinoCorrente.PermessiMaturati = CedolinoCorrente.PermessiMaturati + item.CoefficientePermessi;
                    }
                    if (item.FerieMese != null)
                    {
                        CedolinoCorrente.FerieGodute = CedolinoCorrente.FerieGodute + item.FerieMese;
                    }
                    if (item.PermessiMese != null)
                    {
                        CedolinoCorrente.PermessiGoduti = CedolinoCorrente.PermessiGoduti + item.PermessiMese;
                    }
                    if (item.CoefficienteMensilita != null)
                    {
                        CedolinoCorrente.Ratei13maResidui = CedolinoCorrente.Ratei13maResidui + item.CoefficienteMensilita.Value;
                    }
                    if (item.TredicesimaMese != null)
                    {
                        CedolinoCorrente.Ratei13maResidui = CedolinoCorrente.Ratei13maResidui - item.TredicesimaMese.Value;
                    }
                    // The 14th month accrues with the same monthly coefficient as the 13th, but
                    // only when the contract has more than 13 monthly payments; a null count means
                    // no 14th-month accrual.
                    if ((item.CoefficienteMensilita != null) && (DipendenteCorrente.Contratto.NumeroMensilita != null) && (DipendenteCorrente.Contratto.NumeroMensilita) > 13)
                    {
                        CedolinoCorrente.Ratei14maResidui = CedolinoCorrente.Ratei14maResidui + item.CoefficienteMensilita.Value;
                    }
                    if (item.QuattordicesimaMese != null)
                    {
                        CedolinoCorrente.Ratei14maResidui = CedolinoCorrente.Ratei14maResidui - item.QuattordicesimaMese.Value;
                    }
                    // Marks that a payslip of the same competence month already carried a positive
                    // monthly accrual, so the type "A" June bonus below is not added on top of it.
                    if ((item.MeseCompetenza == CedolinitipiCorrente.MeseCompetenza) && (item.CoefficienteMensilita != null) && (item.CoefficienteMensilita > 0))
                    {
                        cedolinomensileesistente = true;
                    }
                }
            }
            // Slots 91 and 92 hold the 13th and 14th-month accrual totals, and the info lines
            // below read them after the adjustments that follow.
            if (CedolinoCorrente.Ratei13maResidui != null)
            {
                DipendenteCorrente.Buffer[91] = CedolinoCorrente.Ratei13maResidui.Value;
            }
            if (CedolinoCorrente.Ratei14maResidui != null)
            {
                DipendenteCorrente.Buffer[92] = CedolinoCorrente.Ratei14maResidui.Value;
            }
            // aggiunto rateo mensile se cedolino tipo A e non trovo il cedolino mensile
            if ((DipendenteCorrente.RapportoLavoro.DataLicenziamento == null || (DipendenteCorrente.RapportoLavoro.DataLicenziamento >= primogiornomeseCorrente)))
            {
                // A type "A" payslip for December adds one 13th-month unit, e.g. 11 accrued units
                // become 12.
                if ((CedolinitipiCorrente.Tipo == "A") && (CedolinitipiCorrente.MMCompetenza == 12))
                {
                    DipendenteCorrente.Buffer[91] = DipendenteCorrente.Buffer[91] + 1;
                    if (DipendenteCorrente.RapportoLavoro.DataLicenziamento != null)
                    {
                        DateTime tempDataLicenziamento = (DateTime)DipendenteCorrente.RapportoLavoro.DataLicenziamento;
                        if (tempDataLicenziamento.Year == AnnoCorrente && tempDataLicenziamento.Month == 12 && tempDataLicenziamento.Day < 15)
                        {
                            // Caso in cui venga dato il licenziamento entro il 15 dicembre non spetta la tredicesima
                            DipendenteCorrente.Buffer[91] = DipendenteCorrente.Buffer[91] - 1;
                        }
                    }
                    // Only the first open maternity event with type "M" and subtype "M" counts; an
                    // event with no end date is treated as still open.
                    Cedolinieventi mat = DipendenteCorrente.ListaCedolinieventi.FirstOrDefault(z => z.Tipo == "M" && z.SottoTipo == "M" && (z.DataFine == null || z.DataFine >= primogiornomeseCorrente));
                    if (mat != null)
                    {
                        // Maternity ends 5 months after it starts, or 3 months after the birth
                        // date when that is later and the start is not after it; e.g. a start on 1
                        // March and a birth on 20 June give 20 September.
                        DateTime DataFineMaternita = mat.DataInizio.AddMonths(5);
                        if (mat.DataParto != null)
                        {
                            DateTime DataPartoAggiunta = ((DateTime)mat.DataParto).AddMonths(3);
                            if (mat.DataInizio <= DataPartoAggiunta)
                            {
                                if (DataPartoAggiunta > DataFineMaternita)
                                {
                                    DataFineMaternita = DataPartoAggiunta;
                                }
                            }
                        }
                        // When that end falls before MESEAM the user must confirm the extra unit;
                        // the dialog defaults to No, which takes the unit back off.
                        if (DataFineMaternita < MESEAM)
                        {
                            if (System.Windows.MessageBox.Show("Evento di maternità che incide nel mese corrente. Confermi l'incremento del rateo di tredicesima?", Libreria.InfoGlobali.TitoloMessaggio, System.Windows.MessageBoxButton.YesNo, System.Windows.MessageBoxImage.Question, System.Windows.MessageBoxResult.No) == System.Windows.MessageBoxResult.No)
                            {
                                DipendenteCorrente.Buffer[91] = DipendenteCorrente.Buffer[91] - 1;
                            }
                        }
                    }
                    // The event list is replaced with an empty one after the check, so a later
                    // call finds no maternity event.
                    DipendenteCorrente.ListaCedolinieventi = new ObservableCollection<Cedolinieventi>();
                }
                // A type "A" payslip for June adds one 14th-month unit only when no payslip of
                // that month already carried the accrual.
                if ((CedolinitipiCorrente.Tipo == "A") && (CedolinitipiCorrente.MMCompetenza == 6) && (!cedolinomensileesistente))
                {
                    DipendenteCorrente.Buffer[92] = DipendenteCorrente.Buffer[92] + 1;
                }
            }
            // Slots 87 and 88 hold the leave and permit balance after the current month: opening +
            // accrued + this month's coefficient - taken earlier - taken this month. .Value throws
            // if any of these terms is null.
            DipendenteCorrente.Buffer[87] = ((CedolinoCorrente.FerieResidue + CedolinoCorrente.FerieMaturate + CedolinoCorrente.CoefficienteFerie - CedolinoCorrente.FerieGodute) - CedolinoCorrente.FerieMese).Value;
            DipendenteCorrente.Buffer[88] = ((CedolinoCorrente.PermessiResidui + CedolinoCorrente.PermessiMaturati + CedolinoCorrente.CoefficientePermessi - CedolinoCorrente.PermessiGoduti) - CedolinoCorrente.PermessiMese).Value;

            // The current payslip's own coefficient is added both to the buffer and to the payslip
            // counters, after the history loop, so it is counted once.
            if (CedolinoCorrente.CoefficienteMensilita != null)
            {
                DipendenteCorrente.Buffer[91] = DipendenteCorrente.Buffer[91] + CedolinoCorrente.CoefficienteMensilita.Value;
                CedolinoCorrente.Ratei13maResidui = CedolinoCorrente.Ratei13maResidui + CedolinoCorrente.CoefficienteMensilita.Value;
                if ((DipendenteCorrente.Contratto.NumeroMensilita != null) && (DipendenteCorrente.Contratto.NumeroMensilita) > 13)
                {
                    DipendenteCorrente.Buffer[92] = DipendenteCorrente.Buffer[92] + CedolinoCorrente.CoefficienteMensilita.Value;
                    CedolinoCorrente.Ratei14maResidui = CedolinoCorrente.Ratei14maResidui + CedolinoCorrente.CoefficienteMensilita.Value;
                }
            }
            DipendenteCorrente.Buffer[118] = Libreria.FunzioniNumeriche.ToDecimal(CedolinoCorrente.CoefficienteMensilita);

            CedolinoCorrente.FerieResidueMese = DipendenteCorrente.Buffer[87];
            CedolinoCorrente.PermessiResiduiMese = DipendenteCorrente.Buffer[88];

            InfoCedolini = new ObservableCollection<Info>();

            if (!String.IsNullOrEmpty(DipendenteCorrente.Rapportolavorovarianti.Note))
            {
                InfoCedolini.Add(new Info() { Descrizione = DipendenteCorrente.Rapportolavorovarianti.Note });
            }
            // The web note always starts with the variant note and a trailing space, even when the
            // note is empty.
            DipendenteCorrente.NotaWeb = string.Empty;
            DipendenteCorrente.NotaWeb = DipendenteCorrente.Rapportolavorovarianti.Note + " ";
            // "Licenziato" is added only for a dismissal with no planned end date and a Uniemens
            // dismissal type other than "1B".
            if ((!Libreria.FunzioniNumeriche.IsNullOrZero(DipendenteCorrente.RapportoLavoro.DataLicenziamento)) && (Libreria.FunzioniNumeriche.IsNullOrZero(DipendenteCorrente.RapportoLavoro.DataTerminePrevista)) && (DipendenteCorrente.RapportoLavoro.TipoLicenziamentoUniemens != "1B"))
            {
                DipendenteCorrente.NotaWeb += "Licenziato ";
            }
            DipendenteCorrente.NotaWeb += provider.GetNotaWeb(CedolinoCorrente.IdRapportoLavoro, MeseCorrente, AnnoCorrente);
            String stringaperinfoF = "Ferie Residue";
            if (DipendenteCorrente.RapportoLavoro.TipoMaturazioneFerie == "G")
            {
                stringaperinfoF = stringaperinfoF + " Giorni";
            }
            else
            {
                stringaperinfoF = stringaperinfoF + " Ore";
            }
            String stringaperinfoP = "Permessi Residui";
            if (DipendenteCorrente.RapportoLavoro.TipoMaturazionePermessi == "G")
            {
                stringaperinfoP = stringaperinfoP + " Giorni";
            }
            else
            {
                stringaperinfoP = stringaperinfoP + " Ore";
            }
            // Same sum as slot 87, written in a different order, so the info line matches
            // FerieResidueMese.
            InfoCedolini.Add(new Info() { Descrizione = stringaperinfoF, Valore = ((CedolinoCorrente.FerieResidue + CedolinoCorrente.FerieMaturate - CedolinoCorrente.FerieGodute) - CedolinoCorrente.FerieMese + CedolinoCorrente.CoefficienteFerie).Value });
            InfoCedolini.Add(new Info() { Descrizione = stringaperinfoP, Valore = ((CedolinoCorrente.PermessiResidui + CedolinoCorrente.PermessiMaturati - CedolinoCorrente.PermessiGoduti) - CedolinoCorrente.PermessiMese + CedolinoCorrente.CoefficientePermessi).Value });
            InfoCedolini.Add(new Info() { Descrizione = "Ratei 13ma Maturati", Valore = Math.Round(DipendenteCorrente.Buffer[91], 2) });
            if ((DipendenteCorrente.Contratto.NumeroMensilita != null) && (DipendenteCorrente.Contratto.NumeroMensilita) > 13)
            {
                InfoCedolini.Add(new Info() { Descrizione = "Ratei 14ma Maturati", Valore = Math.Round(DipendenteCorrente.Buffer[92], 2) });
            }
            if (!Libreria.FunzioniNumeriche.IsNullOrZero(DipendenteCorrente.Rapportolavorovarianti.GiornatePrevisteAgricoli))
            {
                InfoCedolini.Add(new Info() { Descrizione = "Giorni anno", Valore = DatoStorico(StoricoCedolini, "GiorniLavorati") });
            }
            // For pay type "P" the lines built so far are dropped, and only the hour-bank lines
            // below remain.
            if (AttivitaCorrente.TipoPaghe == "P")
            {
                InfoCedolini = new ObservableCollection<Info>();
            }
            // aggiungo info su banca ore
            foreach (Bancaore item in ListaBancaOre)
            {
                decimal? bancaor = null;
                // Both out parameters write to the same variable, which is never read; only the
                // returned balance is used, and zero or null balances add no line.
                decimal? residuoBancaOre = provider.CaricaResiduoBancaOre(item.Id, DipendenteCorrente.IdRapportoLavoro, CedolinoCorrente.Id, CedolinitipiCorrente.MeseCompetenza, out bancaor, out bancaor);
                if (!Libreria.FunzioniNumeriche.IsNullOrZero(residuoBancaOre))
                {
                    InfoCedolini.Add(new Info() { Descrizione = item.Descrizione, Valore = residuoBancaOre.Value });
                }
            }
        }
    }
}

namespace CalcoloCedolini.VVModel
{
    using Libreria;
    using System;
    using System.ComponentModel;
    using System.Linq;
    using CalcoloCedolini.Model;
    public partial class CalcoloCedoliniVVM : INotifyPropertyChanged
    {
        private void CalcolaContatoriCoefficienti()
        {
            int mlargezza = 100;
            int mmenosettimane = 1;

            // When swBloccaRatei is true the whole calculation is skipped and every coefficient
            // keeps the value it already has on the payslip.
            if (!(CedolinoCorrente.swBloccaRatei ?? false))
            {
                InfoGlobali.DateMese(MeseCorrente, AnnoCorrente, out DateTime mulprimodata, out DateTime muldatamese);
                CedolinoCorrente.CoefficienteMensilita = CedolinoCorrente.swRateoMensilita ?? false ? 1 : 0;
                CedolinoCorrente.CoefficienteMeseAnzianita = CedolinoCorrente.swRateoTfr ?? false ? 1 : 0;
                // Part-time scales the seniority coefficient only when it is exactly 1. A
                // percentage of 0, null or 100 or more leaves it unchanged. For example, 60% gives
                // 1 * 60 / 100 = 0.6, rounded to 5 decimals.
                if (!CedolinoCorrente.PercentualePartTime.IsNullOrZero() && CedolinoCorrente.PercentualePartTime < mlargezza &&
                    CedolinoCorrente.CoefficienteMeseAnzianita == mmenosettimane)
                    CedolinoCorrente.CoefficienteMeseAnzianita =
                        Math.Round(
                            CedolinoCorrente.CoefficienteMeseAnzianita.Value *
                            CedolinoCorrente.PercentualePartTime.Value / 100, 5);
                CedolinoCorrente.CoefficienteFerie = 0;
                CedolinoCorrente.CoefficientePermessi = 0;
                // These start at 0 so that adding them changes nothing when no band matches or the
                // contract has no band table.
                int? mulgiorni = 0;
                int? mulore = 0;
                int? mulgiorniper = 0;
                int? mulmentiper = 0;
                if (DipendenteCorrente.Rapportolavorovarianti.IdContrattiFerie != null)
                {
                    // Whole years are found by integer division of days by 365, so they truncate
                    // and ignore leap days. For example, 729 days gives 1 year. DataAnzianita,
                    // when set, replaces the hire date.
                    int mannianz = mulprimodata.Subtract(DipendenteCorrente.DataAssunzione).Days / 365;
                    if (!DipendenteCorrente.ContrattiFerie.DataAnzianita.IsNullOrZero())
                        mannianz = mulprimodata.Subtract(DipendenteCorrente.ContrattiFerie.DataAnzianita.Value).Days /
                                   365;
                    // Bands 1 to 4 are read by reflection, so ContrattiFerie must expose
                    // AnniAnzianitaN, GiorniN and OreN for each N. Later matching bands overwrite
                    // earlier ones, so the last band reached wins. A band with a null threshold
                    // always matches.
                    for (int indx = 1; indx < 5; indx++)
                    {
                        int? mannoanz =
                            DipendenteCorrente.ContrattiFerie.GetType()
                                .GetProperty("AnniAnzianita" + indx.ToString())
                                .GetValue(DipendenteCorrente.ContrattiFerie) as int?;
                        if (mannoanz == null || mannianz >= mannoanz)
                        {
                            if (
                                DipendenteCorrente.ContrattiFerie.GetType()
                                    .GetProperty("Giorni" + indx.ToString())
                                    .GetValue(DipendenteCorrente.ContrattiFerie) != null)
                                mulgiorni =
                                    Convert.ToInt32(
                                        DipendenteCorrente.ContrattiFerie.GetType()
                                            .GetProperty("Giorni" + indx.ToString())
                                            .GetValue(DipendenteCorrente.ContrattiFerie));
                            if (
                                DipendenteCorrente.ContrattiFerie.GetType()
                                    .GetProperty("Ore" + indx.ToString())
                                    .GetValue(DipendenteCorrente.ContrattiFerie) != null)
                                mulore =
                                    Convert.ToInt32(
                                        DipendenteCorrente.ContrattiFerie.GetType()
                                            .GetProperty("Ore" + indx.ToString())
                                            .GetValue(DipendenteCorrente.ContrattiFerie));
                        }
                    }
                }

                int? mulmensile = null;
                if (CedolinoCorrente.swRateoFerie ?? false)
                {
                    mulmensile = (int?)DipendenteCorrente.Contratto.OreFerie;
                    mulmensile = FunzioniNumeriche.AggiungiValore(mulmensile, DipendenteCorrente.RapportoLavoro.FeriePersonali);
                    mulmensile = FunzioniNumeriche.AggiungiValore(mulmensile, mulore);
                    decimal? mulmensileore = FunzioniNumeriche.AggiungiValore(DipendenteCorrente.Contratto.GiorniFerie,
                        (decimal?)DipendenteCorrente.RapportoLavoro.FeriePersonali);
                    mulmensileore = FunzioniNumeriche.AggiungiValore(mulmensileore, (decimal?)mulgiorni);
                    // Hour-based accrual ("O" or unset): the yearly hours are contract hours plus
                    // personal hours plus the band hours. They are scaled by Buffer[98] / 1200.
                    // For example, 120 hours with Buffer[98] = 100 gives 10.00.
                    if ((DipendenteCorrente.RapportoLavoro.TipoMaturazioneFerie == "O" ||
                         DipendenteCorrente.RapportoLavoro.TipoMaturazioneFerie == null) &&
                        DipendenteCorrente.Contratto.OreFerie != null)
                        CedolinoCorrente.CoefficienteFerie =
                            Math.Round(mulmensile.Value * DipendenteCorrente.Buffer[98] / 1200, 2);
                    // Day-based accrual ("G"): the yearly days are spread over 12 months. For
                    // example, 26 days gives 2.17. If both branches applied, this one would run
                    // last and win.
                    if (DipendenteCorrente.RapportoLavoro.TipoMaturazioneFerie == "G" &&
                        DipendenteCorrente.Contratto.GiorniFerie != null)
                        CedolinoCorrente.CoefficienteFerie =
                            Math.Round(mulmensileore.Value / (decimal)12, 2);
                }

                if (DipendenteCorrente.Rapportolavorovarianti.IdContrattiPermessi != null)
                {
                    // Seniority here keeps bridator fraction, for example 547 days gives about 1.4986
                    // years. A negative value is clamped to 0 only when it comes from the hire
                    // date.
                    decimal muldeciannz = Convert.ToDecimal(mulprimodata.Subtract(DipendenteCorrente.DataAssunzione).Days / 365M);
                    if (muldeciannz < 0) muldeciannz = 0;
                    if (!DipendenteCorrente.ContrattiPermessi.DataAnzianita.IsNullOrZero())
                        muldeciannz = Convert.ToDecimal(mulprimodata.Subtract(DipendenteCorrente.ContrattiPermessi.DataAnzianita.Value).Days / 365M);
                    for (int indx = 1; indx < 5; indx++)
                    {
                        // Unlike the holiday bands, a band with a null threshold is skipped here
                        // rather than matched.
                        if (DipendenteCorrente.ContrattiPermessi.GetType().GetProperty("AnniAnzianita" + indx.ToString()).GetValue(DipendenteCorrente.ContrattiPermessi) != null &&
                            muldeciannz >= Convert.ToInt32(DipendenteCorrente.ContrattiPermessi.GetType().GetProperty("AnniAnzianita" + indx.ToString()).GetValue(DipendenteCorrente.ContrattiPermessi)))
                        {
                            if (DipendenteCorrente.ContrattiPermessi.GetType().GetProperty("Giorni" + indx.ToString()).GetValue(DipendenteCorrente.ContrattiPermessi) != null)
                                mulgiorniper = Convert.ToInt32(DipendenteCorrente.ContrattiPermessi.GetType().GetProperty("Giorni" + indx.ToString()).GetValue(DipendenteCorrente.ContrattiPermessi));
                            if (DipendenteCorrente.ContrattiPermessi.GetType().GetProperty("Ore" + indx.ToString()).GetValue(DipendenteCorrente.ContrattiPermessi) != null)
                                mulmentiper = Convert.ToInt32(DipendenteCorrente.ContrattiPermessi.GetType().GetProperty("Ore" + indx.ToString()).GetValue(DipendenteCorrente.ContrattiPermessi));
                        }
                    }
                }

                int? mulores;
                decimal mulorescon;
                decimal mulandgenn;
                decimal muldelta1;
                decimal? muldelta2;
                decimal muldelta3;
                decimal? muldadesk;
                decimal? mulglobore;
                decimal? mulglo;

                if (CedolinoCorrente.swRateoPermessi ?? false)
                {
                    if ((DipendenteCorrente.RapportoLavoro.TipoMaturazionePermessi == "O" ||
                         DipendenteCorrente.RapportoLavoro.TipoMaturazionePermessi == null) &&
                        (DipendenteCorrente.Contratto.OrePermessi != null ||
                         DipendenteCorrente.Contratto.OreExFestivita != null))
                    {
                        mulores = FunzioniNumeriche.AggiungiValore(
                                DipendenteCorrente.Contratto.OrePermessi == null ? null :
                                (int?)DipendenteCorrente.Contratto.OrePermessi,
                                DipendenteCorrente.Contratto.OreExFestivita == null ? null :
                                (int?)DipendenteCorrente.Contratto.OreExFestivita);
                        mulores = FunzioniNumeriche.AggiungiValore(mulores, mulmentiper);
                        if (DipendenteCorrente.RapportoLavoro.PermessiPersonali != null)
                            mulores = mulores + DipendenteCorrente.RapportoLavoro.PermessiPersonali;
                        if (mulores != null)
                        {
                            // In the construction sector, except for Qualifica "2", leave accrues
                            // on the hours actually covered this month rather than on the yearly
                            // total. Hours worked, sick, injury and other events are added and
                            // divided by 20. For example, 173 hours gives 8.65.
                            if (DipendenteCorrente.Contratto.swEdilizia &&
                                DipendenteCorrente.Qualifica.QualificaAssicurativa != "2")
                            {
                                mulorescon =
                                    FunzioniNumeriche.ToDecimal(CedolinoCorrente.OreLavorate) +
                                    FunzioniNumeriche.ToDecimal(CedolinoCorrente.OreMalattia) +
                                    FunzioniNumeriche.ToDecimal(CedolinoCorrente.OreInfortunio) +
                                    FunzioniNumeriche.ToDecimal(CedolinoCorrente.OreAltriEventi);
                                CedolinoCorrente.CoefficientePermessi =
                                    Math.Round(mulorescon / 20, 2);
                                if (!CedolinoCorrente.CoefficientePermessi.IsNullOrZero())
                                {
                                    // The accrual is capped so that the year-to-date figure plus
                                    // this month never exceeds OrePermessi. For example, with 30
                                    // in the history, 32 allowed and 8.65 this month, the
                                    // coefficient becomes 2. If the history already reaches the
                                    // limit, it becomes 0. When OrePermessi is null the comparison
                                    // is false and no cap applies.
                                    mulandgenn = DatoStorico(StoricoCedolini, "CoefficientePermessi") + FunzioniNumeriche.ToDecimal(CedolinoCorrente.CoefficientePermessi);
                                    muldelta1 = mulandgenn;
                                    muldelta2 =
                                        (decimal?)DipendenteCorrente.Contratto.OrePermessi;
                                    if (muldelta1 > muldelta2)
                                    {
                                        muldadesk = DipendenteCorrente.Contratto.OrePermessi;
                                        muldelta3 = FunzioniNumeriche.ToDecimal(muldadesk) -
                                                    DatoStorico(StoricoCedolini, "CoefficientePermessi");
                                        if (muldelta3 > 0)
                                            CedolinoCorrente.CoefficientePermessi = muldelta3;
                                        else
                                            CedolinoCorrente.CoefficientePermessi = 0;
                                    }
                                }
                            }
                            else
                                CedolinoCorrente.CoefficientePermessi =
                                    Math.Round(
                                        mulores.Value * DipendenteCorrente.Buffer[98] / 1200, 2);
                        }
                    }

                    if (DipendenteCorrente.RapportoLavoro.TipoMaturazionePermessi == "G" &&
                        DipendenteCorrente.Contratto.GiorniPermessi != null)
                    {
                        // Day-based leave is contract days plus ex-holiday days plus the band
                        // days, spread over 12 months.
                        mulglobore = FunzioniNumeriche.AggiungiValore(DipendenteCorrente.Contratto.GiorniPermessi,
                                DipendenteCorrente.Contratto.GiorniExFestivita);
                        mulglo = FunzioniNumeriche.AggiungiValore(mulglobore, (decimal?)mulgiorniper);
                        if (mulglo != null)
                            CedolinoCorrente.CoefficientePermessi =
                                Math.Round(mulglo.Value / 12, 2);
                    }
                }
                CedolinoCorrente.OreSolidarieta = 0;
                // Solidarity hours come only from events of type C and subtype C that have at
                // least one calculation row. They are recomputed from 0 on every run.
                foreach (Cedolinieventi mulriga in
                    DipendenteCorrente.ListaCedolinieventi.Where(
                        z => z.Tipo == "C" && z.SottoTipo == "C" && z.ListaCalcoli.Count() != 0))
                    CedolinoCorrente.OreSolidarieta = CedolinoCorrente.OreSolidarieta + mulriga.OreIndennita;
                decimal? mulorefest = 0;
                // Holiday absence hours are summed over every calculation row of type V events.
                foreach (Cedolinieventi muleventi in
                    DipendenteCorrente.ListaCedolinieventi.Where(
                        z => z.Tipo == "V" && z.ListaCalcoli.Count() != 0))
                    foreach (
                        Cedolinieventicalcoli mulriga in muleventi.ListaCalcoli)
                        mulorefest = mulorefest + mulriga.AssenzaLavoro;
                // Holiday and leave are reduced in proportion to the hours not lost to solidarity.
                // The extra monthly pay coefficient is replaced by that ratio, not multiplied by
                // it. For example, with Buffer[113] = 160 and 40 solidarity hours the ratio is
                // 0.75. This step runs before the holiday deduction below, which subtracts from
                // the result.
                if (!CedolinoCorrente.OreSolidarieta.IsNullOrZero() && DipendenteCorrente.Buffer[113] > 0)
                {
                    CedolinoCorrente.CoefficienteFerie =
                     Math.Round(((decimal)CedolinoCorrente.CoefficienteFerie / DipendenteCorrente.Buffer[113]) *
                                 (DipendenteCorrente.Buffer[113] - (decimal)CedolinoCorrente.OreSolidarieta), 2);
                    CedolinoCorrente.CoefficientePermessi =
                        Math.Round(((decimal)CedolinoCorrente.CoefficientePermessi / DipendenteCorrente.Buffer[113]) *
                                       (DipendenteCorrente.Buffer[113] - (decimal)CedolinoCorrente.OreSolidarieta), 2);
                    CedolinoCorrente.CoefficienteMensilita =
                        Math.Round(((decimal)(DipendenteCorrente.Buffer[113] - CedolinoCorrente.OreSolidarieta) / DipendenteCorrente.Buffer[113]), 5);
                }

                if (!mulorefest.IsNullOrZero() && DipendenteCorrente.Buffer[113] > 0)
                {
                    // The divisor of the holiday deduction depends on TipoRetribuzione: "O" uses
                    // Buffer[113], anything else uses Buffer[40]. For example, 8 hours over 160
                    // subtracts 0.05.
                    if (DipendenteCorrente.Rapportolavorovarianti.TipoRetribuzione == "O")
                        CedolinoCorrente.CoefficienteMensilita =
                            CedolinoCorrente.CoefficienteMensilita -
                            Math.Round((decimal)(mulorefest / DipendenteCorrente.Buffer[113]), 5);
                    else
                        CedolinoCorrente.CoefficienteMensilita =
                            CedolinoCorrente.CoefficienteMensilita -
                            Math.Round((decimal)(mulorefest / DipendenteCorrente.Buffer[40]), 5);
                }

                // A dismissal dated before the first day of the month zeroes all four
                // coefficients. It comes after the adjustments above so that it overrides them. A
                // dismissal within the month leaves them unchanged.
                if (DipendenteCorrente.RapportoLavoro.DataLicenziamento != null &&
                    DipendenteCorrente.RapportoLavoro.DataLicenziamento < mulprimodata)
                {
                    CedolinoCorrente.CoefficienteFerie = 0;
                    CedolinoCorrente.CoefficientePermessi = 0;
                    CedolinoCorrente.CoefficienteMeseAnzianita = 0;
                    CedolinoCorrente.CoefficienteMensilita = 0;
                }

                // Only events flagged swMaggiorazioneRatei reduce the extra monthly pay. The
                // reduction is their indemnified total, rounded to 5 decimals. Type H events
                // divide that total by the payable hours of the month, and all others by the
                // payable days. For example, 3 days over 26 subtracts 0.11538.
                foreach (Cedolinieventi muleventi in DipendenteCorrente.ListaCedolinieventi.Where(
                    z => z.ListaCalcoli.Count() != 0))
                {
                    if ((muleventi.swMaggiorazioneRatei ?? false) && !(CedolinoCorrente.swBloccaRatei ?? false))
                    {
                        mulgiorni = muleventi.ListaCalcoli.Sum(x => x.GiorniIndennizzati);
                        // Sum over nullable values skips nulls and returns 0 for no rows, so a
                        // null total here does not occur for non-empty lists of zero values.
                        if (mulgiorni != null)
                        {
                            if (muleventi.Tipo == "H")
                                CedolinoCorrente.CoefficienteMensilita =
                                    FunzioniNumeriche.SottraiValore((decimal?)CedolinoCorrente.CoefficienteMensilita,
                                        (decimal?)
                                        Math.Round(
                                            (decimal)muleventi.ListaCalcoli.Sum(x => x.GiorniIndennizzati).Value /
                                            DipendenteCorrente.OreRetribuibiliMese, 5));
                            else
                                CedolinoCorrente.CoefficienteMensilita =
                                    FunzioniNumeriche.SottraiValore((decimal?)CedolinoCorrente.CoefficienteMensilita,
                                        (decimal?)
                                        Math.Round(
                                            (decimal)muleventi.ListaCalcoli.Sum(x => x.GiorniIndennizzati).Value /
                                            DipendenteCorrente.GiorniRetribuibiliMese, 5));
                        }
                    }
                }
            }
        }
    }
}

namespace CalcoloCedolini.VVModel
{
    #pragma warning disable CS8625 // Non è possibile convertire un valore letterale Null in un tipo di riferimento che non ammette un valore Null.
    #pragma warning disable CS8618 // Variabile non nullable priva di costruttore impostata su un valore Null all'uscita del costruttore.
    using CalcoloCedolini.Model;
    using CalcoloCedolini.VVModel;
    using Controlli;
    using Libreria;
    using Microsoft.EntityFrameworkCore;
    using Microsoft.EntityFrameworkCore.Infrastructure;
    using System;
    using System.Collections.ObjectModel;
    using System.ComponentModel;
    using System.Linq;
    using System.Runtime.CompilerServices;
    using System.Windows;
    using System.Windows.Input;
    public partial class CalcoloCedoliniVVM : INotifyPropertyChanged
    {
        #region methods

        public void CalcolaLordoNetto()
        {
            WPFCalcoloCedoliniNetto wpfnetto = new(this);
            wpfnetto.ShowDialog();
            // A null dialog result is not treated as a cancel.
            if (wpfnetto.DialogResult != null && (bool)!wpfnetto.DialogResult)
                return;
            if (swNettoAggiuntivo == false && ImportoNetto < CedolinoCorrente.Piede.Netto)
                MessageBox.Show("Netto inferiore a quello corrente!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK);
            else if (ImportoNetto == 0)
                MessageBox.Show("Impostare il valore!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK);
            else if (VoceNetto == null)
                MessageBox.Show("Impostare la voce da utilizzare!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK);
            else
            {
                decimal nettodautilizzare = ImportoNetto;
                // With an additional net, the target is current net plus the entered amount. That
                // is why the lower-than-current check above applies only to a total net.
                if (swNettoAggiuntivo == true)
                    nettodautilizzare = CedolinoCorrente.Piede.Netto.ToDecimal() + ImportoNetto;
                Cedolinicorpo voce = new() { IdVoce = VoceNetto.Id, Voce = VoceNetto, Tipo="M" , DatoBase = 1000 };
                ListaVocicorpoManuali.Add(voce);
                var cursor = Mouse.OverrideCursor;
                Mouse.OverrideCursor = Cursors.Wait;
                // This flag stays set only while the repeated recalculations run.
                swCalcolaLordodaNetto = true;
                decimal incr = 0;
                decimal divd = (decimal)10000;
                // Search for the gross digit by digit, from steps of 10000 down to 0.01. Each pass
                // adds one step at a time and recalculates the payslip until net reaches the
                // target, then steps back. For example, with a 1500 target, 10000 overshoots and
                // is undone, then 1000 is kept and 2000 is undone.
                for (; divd >= (decimal)0.01; divd /= 10)
                {
                    do
                    {
                        incr += divd;
                        voce.DatoBase = (decimal)incr;
                        voce.Prodotto = incr;
                        CalcoloCedolino();
                    } while (CedolinoCorrente.Piede.Netto < nettodautilizzare);
                    // An exact net match stops the search early, and the item keeps that gross.
                    if (CedolinoCorrente.Piede.Netto == nettodautilizzare)
                        break;
                    // Undo the overshooting step so the next, finer pass starts below the target.
                    // The item itself still holds the last tried amount.
                    incr -= divd;
                }
                swCalcolaLordodaNetto = false;


                UCCalcoloCedoliniCalcolo UCC = new(this);
                FrameCalcolo.Children.Clear();
                FrameCalcolo.Children.Add(UCC);
                Mouse.OverrideCursor = cursor;
            }
        }


        internal decimal? CalcolaCalcoliVoce(ObservableCollection<Vocipagacalcoli> listacalcoli)
        {
            decimal? calcolovoce = (decimal?)null;
            if (listacalcoli != null)
            {
                decimal? valorelet = 0;
                string oper = "";
                foreach (var key in listacalcoli.OrderBy(o => o.Progressivo).ThenBy(o => o.Id))
                {
                    if (key.TipoValore == "C")
                        valorelet = key.Valore;
                    else if ((int)key.Valore > 25 && (int)key.Valore < 36)
                    {
                        // Values 26 to 35 select registers 1 to 10, and the products of the items
                        // in that register are summed.
                        int registo = (int)key.Valore - 25;
                        valorelet = CedolinoCorrente.Vocicorpo.Where(x => x.Voce.Registro == registo).Sum(x => x.Prodotto).ToDecimal();
                    }
                    else
                        valorelet = DipendenteCorrente.Buffer[(int)key.Valore];

                    // The operator applied here is the one read from the previous row. The first
                    // row only loads bridator value.
                    if (oper != "")
                    {
                        switch (oper)
                        {
                            case "+": calcolovoce = calcolovoce + valorelet; break;
                            case "-": calcolovoce = calcolovoce - valorelet; break;
                            case "X": calcolovoce = calcolovoce * valorelet; break;
                            // A zero divisor throws, and a null operand makes the result null.
                            case ":": calcolovoce = calcolovoce / valorelet; break;
                        }
                    }
                    else
                        calcolovoce = valorelet;
                    oper = key.Operazione;
                    if (InfoGlobali.LicenzaUso == "1" && key.Valore == 189)
                        DipendenteCorrente.AliquotaIrpefForzata = valorelet;
                    if (oper == "=")
                        break;
                }
            }
            // The result is rounded to 2 decimals only when it is not null.
            if (calcolovoce != null) calcolovoce = Math.Round((decimal)calcolovoce, 2);
            return calcolovoce;
        }
        #endregion

    }
}

namespace CalcoloCedolini.VVModel
{
    using System;
    using System.Linq;
    using System.ComponentModel;
    using System.Windows;
    using Libreria;
    using LibreriaPaghe;
    using Presenze.Model;
    using CalcoloCedolini.Model;
  public partial class CalcoloCedoliniVVM : INotifyPropertyChanged
  {
    #region Proprietà Virtuali
    public void CalcolaTempi()
    {
      // Returns before the reset below, so payslips of this pay type keep whatever times they
      // already hold.
      if (AttivitaCorrente.TipoPaghe == "P") return;
      Aziendeenti ente = AttivitaCorrente.ListaEnti.FirstOrDefault(x => x.TipoEnte == 1215);

      int giornoUnitario = 1;
      int sogliaOrePartTime = 24;
      int maxGiorniRetribuiti = 26;

      // Snapshot taken before the reset on purpose: if the payslip is flagged as manually edited,
      // these values are restored at the end and override everything computed here.
      decimal? store_oreretribuite = CedolinoCorrente.OreRetribuite;
      decimal? store_oreretribuiti = CedolinoCorrente.GiorniRetribuiti;
      decimal? store_oreretribuiuscita = CedolinoCorrente.GiorniLavorati;
      int? store_giornidetrazioni = CedolinoCorrente.GiorniDetrazioni;

      int giornoRiposo = 0;
      if(DipendenteCorrente.Rapportolavorovarianti.GiornoRiposo != null) giornoRiposo = (int)DipendenteCorrente.Rapportolavorovarianti.GiornoRiposo;

      //Reset Import
      CedolinoCorrente.OreRetribuite = 0;
      CedolinoCorrente.GiorniRetribuiti = 0;
      CedolinoCorrente.OreLavorate = 0;
      CedolinoCorrente.GiorniLavorati = 0;
      CedolinoCorrente.GiorniDetrazioni = 0;
      CedolinoCorrente.GiorniAnf = 0;

      // Non-"O" payslips leave here after the reset, so they end up with all times at zero rather
      // than with their old values.
      if (CedolinitipiCorrente.Tipo != "O") return;

      if (DipendenteCorrente.datafine < new DateTime(AnnoCalendario, MeseCalendario, 1)) return;

      //Preparazione variabili
      bool rapportoArtificiale = false;
      // A relationship that does not cover the whole month is treated as partial. Such a payslip
      // still counts paid days toward allowance days, never gets the fixed 26 allowance days, and
      // gets MancatoLavoro computed for monthly pay.
      if (DipendenteCorrente.datainizio.Day != 1 || DipendenteCorrente.datafine.Day != DateTime.DaysInMonth(AnnoCalendario, MeseCalendario)) rapportoArtificiale = true;

      // Number of weekdays with scheduled hours in a structured ("A") schedule. A value of 5 means
      // one weekday besides Sunday has no hours yet still counts as paid (see the checks below).
      int SettimanaNumGG = 0;
      if (DipendenteCorrente.Rapportolavorovarianti.TipoOrarioSettimanale == "A")
      {
        if (!DipendenteCorrente.Rapportolavorovarianti.OreLunedi.IsNullOrZero()) SettimanaNumGG++;
        if (!DipendenteCorrente.Rapportolavorovarianti.OreMartedi.IsNullOrZero()) SettimanaNumGG++;
        if (!DipendenteCorrente.Rapportolavorovarianti.OreMercoledi.IsNullOrZero()) SettimanaNumGG++;
        if (!DipendenteCorrente.Rapportolavorovarianti.OreGiovedi.IsNullOrZero()) SettimanaNumGG++;
        if (!DipendenteCorrente.Rapportolavorovarianti.OreVenerdi.IsNullOrZero()) SettimanaNumGG++;
        if (!DipendenteCorrente.Rapportolavorovarianti.OreSabato.IsNullOrZero()) SettimanaNumGG++;
        if (!DipendenteCorrente.Rapportolavorovarianti.OreDomenica.IsNullOrZero()) SettimanaNumGG++;
      }

      DateTime giorno = DipendenteCorrente.datainizio;
      while (giorno <= DipendenteCorrente.datafine)
      {
        // Deduction days count every calendar day of the relationship, Sundays included; codes
        // flagged for fiscal exclusion subtract from this later.
        CedolinoCorrente.GiorniDetrazioni += 1;

        bool incremento = true;
        bool incrementoAnf = true;

        decimal orePresenza = 0;
        global::Presenze.Model.Presenze presenzaPresenza;
        presenzaPresenza = ListaPresenzeCedolino.FirstOrDefault(x => x.Data == giorno);

        if(DipendenteCorrente.TipoPresenze == 2)
        {
          if (presenzaPresenza != null) orePresenza = presenzaPresenza.ValoreAppoggio;
          if(orePresenza == 0)
          {
            incrementoAnf = false;
            if (DipendenteCorrente.Rapportolavorovarianti.TipoOrarioSettimanale != "5" || giorno.DayOfWeek != DayOfWeek.Saturday) incremento = false;
            // With a five-day structured week, a zero-hour day other than Sunday stays paid, e.g.
            // the free Saturday, so the paid-day count still reaches 26 in a full month.
            if (SettimanaNumGG == 5 && (int)giorno.DayOfWeek != 0) incremento = true;
          }
        }
        else
        {
          switch (DipendenteCorrente.Rapportolavorovarianti.TipoOrarioSettimanale)
          {
            case "5":
                if (giorno.DayOfWeek == DayOfWeek.Sunday) incremento = false;
                if (giorno.DayOfWeek == DayOfWeek.Sunday || giorno.DayOfWeek == DayOfWeek.Saturday) incrementoAnf = false;
                // Saturday is a paid day with zero hours, so the hours go to Monday–Friday only;
                // e.g. 40 weekly hours give 8 per day.
                if (incremento && giorno.DayOfWeek != DayOfWeek.Saturday) orePresenza = DipendenteCorrente.OreSettimanaliEffettive / 5;
                break;
            case "6":
                if ((int)giorno.DayOfWeek == giornoRiposo) incremento = false;
                if ((int)giorno.DayOfWeek == giornoRiposo) incrementoAnf = false;
                // Six-day schedule: every day but the rest day is paid; e.g. 36 weekly hours give
                // 6 per day.
                if (incremento) orePresenza = DipendenteCorrente.OreSettimanaliEffettive / 6;
                break;
            default:
              orePresenza = LibreriaPaghe.Varie.OreGiornaliere(DipendenteCorrente.Rapportolavorovarianti, giorno);
              if (orePresenza == 0)
              {
                incremento = false;
                incrementoAnf = false;
                if (SettimanaNumGG == 5 && (int)giorno.DayOfWeek != 0) incremento = true;
              }
              break;
          }
        }

        if (incremento) //Incrementa il computo delle ore retribuite e giorni retribuiti
        {
          CedolinoCorrente.GiorniRetribuiti += 1;
          CedolinoCorrente.OreRetribuite += orePresenza;
        }
        
        // On a partial month, a paid day also counts as an allowance day even when it is not an
        // allowance day itself (such as a paid Saturday on a five-day week).
        if (incrementoAnf || (rapportoArtificiale && incremento)) CedolinoCorrente.GiorniAnf += 1; //Incrementa i giorni ANF

        if (presenzaPresenza != null) //Se è presente una giornata di presenza
        {
          if (presenzaPresenza.Valore != 0) //Caso di ore effettuate
          {
            CedolinoCorrente.OreLavorate += presenzaPresenza.Valore;
            CedolinoCorrente.GiorniLavorati += 1;
            // A day with actual hours always ends up as an allowance day, even on a day the
            // schedule excludes.
            if (!incrementoAnf) CedolinoCorrente.GiorniAnf += 1;
          }

          foreach (PresenzeGestioneCodici codiceInserito in presenzaPresenza.PresenzeGestioneCodici) //Valutazione sul numero di codici inseriti
          {
            Presenzecodici codicePresenza = codiceInserito.CodicePresenza;
            bool calcoloGiaContemplato = false;

            if (codicePresenza != null)
            {
              if (!codicePresenza.swInputOre)
              {
                if (codicePresenza.swEsclusioneGGRetribuiti == true || 
                    (codicePresenza.swEsclusioneGGRetribuiti == true && 
                     codiceInserito.Valore.ToDecimal() == LibreriaPaghe.Varie.OreGiornaliere(DipendenteCorrente.Rapportolavorovarianti, presenzaPresenza.Data)))
                {

                  // The paid day is removed only if this iteration added it, so a code on an
                  // unpaid day cannot push the counts below what was added. Type 6 codes put back
                  // the allowance day just taken off.
                  if (incremento)
                  {
                    calcoloGiaContemplato = true;
                    CedolinoCorrente.GiorniRetribuiti -= giornoUnitario;
                    CedolinoCorrente.OreRetribuite -= orePresenza;
                    CedolinoCorrente.GiorniAnf -= 1;
                    if (codicePresenza.Tipo == 6) CedolinoCorrente.GiorniAnf += 1;
                  }
                }
                else
                  CedolinoCorrente.OreRetribuite += (( codiceInserito.Valore).ToDecimal());

                if (codicePresenza.swEsclusioneGGFiscali == true)
                  CedolinoCorrente.GiorniDetrazioni -= 1;

              }
              

              else
              {
                
                if (codicePresenza.swEsclusioneGGRetribuiti == true)
                {
                 
                  if (incremento)
                  {
                    // A code covering exactly the day's hours removes the whole paid day. A
                    // smaller value only takes bridator hours off, and the day stays paid.
                    if (codiceInserito.Valore.ToDecimal() == presenzaPresenza.ValoreAppoggio)
                    {
                      calcoloGiaContemplato = true;
                      CedolinoCorrente.GiorniRetribuiti -= giornoUnitario;
                      CedolinoCorrente.GiorniAnf -= 1;
                      if (codicePresenza.Tipo == 6) CedolinoCorrente.GiorniAnf += 1;
                      CedolinoCorrente.OreRetribuite -= orePresenza;
                    }
                    else
                    {
                      CedolinoCorrente.OreRetribuite -= ( codiceInserito.Valore).ToDecimal();
                      // On a five-day week, a type 6 code on a zero-hour Saturday adds back the
                      // hours just subtracted, so the net change in paid hours is zero.
                      if (codicePresenza.Tipo == 6 && DipendenteCorrente.Rapportolavorovarianti.TipoOrarioSettimanale == "5" && presenzaPresenza.Data.DayOfWeek == DayOfWeek.Saturday && orePresenza == 0) CedolinoCorrente.OreRetribuite += (codiceInserito.Valore).ToDecimal();
                    }
                  }
                }
                if (codicePresenza.swEsclusioneGGFiscali == true)
                  CedolinoCorrente.GiorniDetrazioni -= 1;
              }
              // Type 6 codes not yet handled above adjust paid days separately. An empty value, or
              // one that differs from the day's hours, removes the day only on a zero-hour
              // Saturday of a five-day week. A value equal to the day's hours always removes it.
              if (!calcoloGiaContemplato && codicePresenza.Tipo == 6)
              {
                if (codiceInserito.Valore.IsNullOrZero() || codiceInserito.Valore.ToDecimal() != orePresenza)
                {
                  if (orePresenza == 0 && codiceInserito.Valore > 0 && DipendenteCorrente.Rapportolavorovarianti.TipoOrarioSettimanale == "5" && presenzaPresenza.Data.DayOfWeek == DayOfWeek.Saturday)
                  {
                    CedolinoCorrente.GiorniRetribuiti -= giornoUnitario;

                  }
                }
                else CedolinoCorrente.GiorniRetribuiti -= giornoUnitario;
              }
            }
          }
        }

        
        giorno = giorno.AddDays(1);
        
      }

      if (CedolinoCorrente.swEsclusioneDetrazione == true && !CedolinoCorrente.GiorniDetrazioni.IsNullOrZero())
      {
        if (InfoGlobali.LicenzaUso != "21")
        {
          // The question defaults to No, so dismissing the dialog keeps the computed deduction
          // days.
          if (MessageBox.Show("Azzero i giorni detrazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.Yes)
            CedolinoCorrente.GiorniDetrazioni = 0;
        }
      }

      CedolinoCorrente.OreCig = 0;
      CedolinoCorrente.OreMalattia = 0;
      CedolinoCorrente.OreInfortunio = 0;
      CedolinoCorrente.OreAltriEventi = 0;

      // Events with no calculation lines contribute nothing and are skipped.
      foreach (Cedolinieventi evento in DipendenteCorrente.ListaCedolinieventi.Where(z => z.ListaCalcoli.Count() != 0))
      {
        switch (evento.Tipo)
        {
          case "C":
            CedolinoCorrente.OreCig = CedolinoCorrente.OreCig + evento.OreIndennita;
            break;
          case "M":
            CedolinoCorrente.OreMalattia = Libreria.FunzioniNumeriche.AggiungiValore(CedolinoCorrente.OreMalattia, evento.ListaCalcoli.Sum(x =>x.AssenzaLavoro));
            break;
          case "I":
            CedolinoCorrente.OreInfortunio = Libreria.FunzioniNumeriche.AggiungiValore(CedolinoCorrente.OreInfortunio, evento.ListaCalcoli.Sum(x => x.AssenzaLavoro));
            break;
          default:
            CedolinoCorrente.OreAltriEventi = Libreria.FunzioniNumeriche.AggiungiValore(CedolinoCorrente.OreAltriEventi, evento.ListaCalcoli.Sum(x => x.AssenzaLavoro));
            break;
        }
      }
      // Wage-supplement hours count as paid hours when checking the threshold for full allowance
      // days below.
      decimal oreDaMinimale = CedolinoCorrente.OreCig.ToDecimal();


      if (!DipendenteCorrente.Rapportolavorovarianti.OrePartTime.IsNullOrZero())
      {
        // A part-time value of 24 or more on a full month fixes allowance days at 26, whatever the
        // daily count gave.
        if (DipendenteCorrente.Rapportolavorovarianti.OrePartTime >= sogliaOrePartTime && !rapportoArtificiale) CedolinoCorrente.GiorniAnf = 26;
      }
      else
      {
        // Full-time threshold is 104 paid hours, or 130 for the listed insurance qualifications.
        // Reaching it on a full month fixes allowance days at 26.
        decimal limit = 104;
        switch (DipendenteCorrente.Qualifica.QualificaAssicurativa)
        {
          case "2":
          case "3":
          case "7":
          case "9":
          case "R": 
            limit = 130; 
            break;
        }

        if (CedolinoCorrente.OreRetribuite + oreDaMinimale >= limit && !rapportoArtificiale) CedolinoCorrente.GiorniAnf = 26;
      }


      // Five-day schedule: a Saturday was counted as paid in every week. These passes take it back
      // off for weeks that had no real work.
      if (DipendenteCorrente.Rapportolavorovarianti.TipoOrarioSettimanale == "5") //Se orario con riposo il sabato
      {
        int codPresenzaRiposo = 0;
        if (provider.DGpaghe.CodPresRiposo == null) codPresenzaRiposo = 0; else codPresenzaRiposo = (int)provider.DGpaghe.CodPresRiposo;

        decimal ore = 0;
        int conteggioNormale = 0;
        int conteggioRiposo = 0;
        int altreIndennita = 0;

        //Verifica se aveva solo un sabato a riposo
        giorno = DipendenteCorrente.datainizio;
        while (giorno <= DipendenteCorrente.datafine)
        {
          global::Presenze.Model.Presenze presenza = ListaPresenzeCedolino.FirstOrDefault(x => x.Data == giorno);
          if (presenza != null)
          {
            if (giorno.DayOfWeek != DayOfWeek.Sunday && giorno.DayOfWeek != DayOfWeek.Saturday) conteggioNormale++; //Computo dei giorni feriali

            if (presenza.Valore != 0) ore = ore + presenza.Valore; //Computo delle ore di presenza

            foreach (PresenzeGestioneCodici codiceInserito in presenza.PresenzeGestioneCodici)
            {
              Presenzecodici codicePresenza = codiceInserito.CodicePresenza;
              if (codicePresenza != null)
              {
                if (codicePresenza.Tipo == 6) conteggioRiposo++;
                
                if (codicePresenza.Tipo != 6 && codicePresenza.Id != codPresenzaRiposo) altreIndennita++;
              }
            }
          }

          giorno = giorno.AddDays(1);

          // The week closes after the counters for Saturday are added, because the day has already
          // moved on to Sunday. It also closes when the advanced day equals the end date and that
          // end date is a Saturday.
          if ((int)giorno.DayOfWeek == 0 || (giorno == DipendenteCorrente.datafine && giorno.DayOfWeek == DayOfWeek.Saturday))
          {
            // A week where every weekday with a record carries a type 6 code, no hours were
            // worked, and no other code except the rest code was entered loses one paid day.
            if (conteggioRiposo > 0 && conteggioRiposo == conteggioNormale && altreIndennita == 0 && ore == 0)
            {
              CedolinoCorrente.GiorniRetribuiti -= giornoUnitario;
            }
            ore = 0;
            conteggioNormale = 0;
            conteggioRiposo = 0;
            altreIndennita = 0;
          }
        }


        //Verifica se aveva solo un sabato di cantiere altro
        int conteggioCantiereAltro = 0;
        conteggioNormale = 0;
        giorno = DipendenteCorrente.datainizio;
        while (giorno <= DipendenteCorrente.datafine)
        {
          global::Presenze.Model.Presenze presenza = ListaPresenzeCedolino.FirstOrDefault(x => x.Data == giorno);
          if (presenza != null)
          {
            if (giorno.DayOfWeek != DayOfWeek.Sunday && giorno.DayOfWeek != DayOfWeek.Saturday) conteggioNormale++; //Computo dei giorni feriali
            
            foreach (PresenzeGestioneCodici codiceInserito in presenza.PresenzeGestioneCodici)
            {
              Presenzecodici codicePresenza = codiceInserito.CodicePresenza;
              if (codicePresenza != null)
              {
                if (codicePresenza.swGestioneAltroCantiere == true) conteggioCantiereAltro++;
              }
            }
          }

          giorno = giorno.AddDays(1);

          if ((int)giorno.DayOfWeek == 0 || (giorno == DipendenteCorrente.datafine && giorno.DayOfWeek == DayOfWeek.Saturday))
          {
            // A week whose weekdays all carry codes for another site also loses one paid day. At
            // least one weekday record is needed, so an empty week never subtracts.
            if (conteggioNormale > 0 && conteggioNormale == conteggioCantiereAltro)
            {
              CedolinoCorrente.GiorniRetribuiti -= giornoUnitario;
            }
            conteggioNormale = 0;
            conteggioCantiereAltro = 0;
          }
        }
      }


      //Verifica se aveva solo giorni a riposo il sabato con orario strutturato
      if (DipendenteCorrente.Rapportolavorovarianti.TipoOrarioSettimanale == "A" && SettimanaNumGG == 5 && DipendenteCorrente.Rapportolavorovarianti.OreDomenica.IsNullOrZero())
      {
        int? codPresenzaRiposo = provider.DGpaghe.CodPresRiposo;
        if (codPresenzaRiposo == null) codPresenzaRiposo = 0;

        decimal ore = 0;
        int conteggioNormale = 0;
        int conteggioRiposo = 0;
        int altreIndennita = 0;

        bool domenicaCheResetta = false;

        //Verifica se aveva solo un sabato a riposo
        giorno = DipendenteCorrente.datainizio;
        while (giorno <= DipendenteCorrente.datafine)
        {
          global::Presenze.Model.Presenze presenza = ListaPresenzeCedolino.FirstOrDefault(x => x.Data == giorno);
          if (presenza != null)
          {
            decimal oreGG = LibreriaPaghe.Varie.OreGiornaliere(DipendenteCorrente.Rapportolavorovarianti, giorno);
            // A zero-hour day other than Sunday arms the week check. The week is evaluated only
            // after that day has been seen and a Sunday or the end date is reached.
            if (oreGG != 0) conteggioNormale++; else { if (giorno.DayOfWeek != DayOfWeek.Sunday) domenicaCheResetta = true; } //Computo dei giorni feriali
            
            if (presenza.Valore != 0) ore = ore + presenza.Valore; //Computo delle ore di presenza

            foreach (PresenzeGestioneCodici codiceInserito in presenza.PresenzeGestioneCodici)
            {
              Presenzecodici codicePresenza = codiceInserito.CodicePresenza;
              if (codicePresenza != null)
              {
                if (codicePresenza.Tipo == 6) conteggioRiposo++;

                if (codicePresenza.Tipo != 6 && codicePresenza.Id != (int)codPresenzaRiposo) altreIndennita++;
              }
            }
          }

          giorno = giorno.AddDays(1);

          if (domenicaCheResetta && ((int)giorno.DayOfWeek == 0 || giorno == DipendenteCorrente.datafine))
          {
            if (conteggioRiposo > 0 && conteggioRiposo == conteggioNormale && altreIndennita == 0 && ore == 0)
            {
              CedolinoCorrente.GiorniRetribuiti -= giornoUnitario;
            }
            ore = 0;
            conteggioNormale = 0;
            conteggioRiposo = 0;
            altreIndennita = 0;
            domenicaCheResetta = false;
          }
        }
      }

      CedolinoCorrente.swMancatoRispettoMinimale = false;

      int counterMancatoRispettoMinimale = 0;
      for (giorno = DipendenteCorrente.datainizio; giorno <= DipendenteCorrente.datafine; giorno = giorno.AddDays(1))
      {
        global::Presenze.Model.Presenze presenzaPresenza = ListaPresenzeCedolino.FirstOrDefault(x => x.Data == giorno);

        if (presenzaPresenza != null)
        {
          decimal oreGG = LibreriaPaghe.Varie.OreGiornaliere(DipendenteCorrente.Rapportolavorovarianti, giorno);

          foreach (PresenzeGestioneCodici codiceInserito in presenzaPresenza.PresenzeGestioneCodici) //Valutazione sul numero di codici inseriti
          {
            Presenzecodici codicePresenza = codiceInserito.CodicePresenza;
            if (codicePresenza != null)
            {
              // Flags any type 6 code whose value differs from the scheduled hours of that day; a
              // single mismatch in the month sets the flag.
              if (codicePresenza.Tipo == 6 && codiceInserito.Valore != oreGG) counterMancatoRispettoMinimale++;
            }
          }
        }
      }
      if (counterMancatoRispettoMinimale != 0) CedolinoCorrente.swMancatoRispettoMinimale = true;


      //Controlli rapporti di tipo agricolo con codifgica operai a tempo determinato
      if (DipendenteCorrente.swAgricoloOTD)
      {
        CedolinoCorrente.GiorniRetribuiti = CedolinoCorrente.GiorniLavorati;
        // Fixed-term agricultural workers are paid for days worked only, and deduction days are
        // 1.2 times those days; e.g. 10 worked days give 12.
        CedolinoCorrente.GiorniDetrazioni = (int)Math.Round(CedolinoCorrente.GiorniLavorati.Value * 1.2m, 0);
      }

      if (AttivitaCorrente.swRaggruppamentoCedolini == true && AttivitaCorrente.TipoPaghe == "E")
      {
        CedolinoCorrente.OreRetribuite = 0;
        CedolinoCorrente.GiorniRetribuiti = 0;
        CedolinoCorrente.GiorniLavorati = 0;
        CedolinoCorrente.GiorniAnf = 0;
        CedolinoCorrente.OreLavorate = 0;
        CedolinoCorrente.GiorniDetrazioni = 0;
        foreach (RapportiPelreLixxtraDate extraRapporto in DipendenteCorrente.RapportiPelreLixxtraDate)
        {
          for (giorno = extraRapporto.DataInizio; giorno <= extraRapporto.DataFine; giorno = giorno.AddDays(1))
          {
            decimal Ore = 0;
            global::Presenze.Model.Presenze presenzaPresenza = ListaPresenzeCedolino.FirstOrDefault(x => x.Data == giorno);
            if (presenzaPresenza != null)
            {
              if(!presenzaPresenza.Valore.IsNullOrZero()) Ore = presenzaPresenza.Valore;
              foreach (PresenzeGestioneCodici codiceInserito in presenzaPresenza.PresenzeGestioneCodici)
              {
                if (!codiceInserito.Valore.IsNullOrZero())
                {
                  Ore = Ore + codiceInserito.Valore.Value;
                }
              }

              // Allowance days here count only days that have a record.
              CedolinoCorrente.GiorniAnf += 1;
            }
            
            // A day with no hours falls back to a sixth of the weekly hours; e.g. 40 weekly hours
            // give 6.67.
            if(Ore.IsNullOrZero()) Ore = Math.Round(DipendenteCorrente.OreSettimanaliEffettive / 6, 2);
            
            CedolinoCorrente.GiorniDetrazioni += 1;
            CedolinoCorrente.GiorniRetribuiti += 1;
            CedolinoCorrente.OreRetribuite += Ore;
            CedolinoCorrente.OreLavorate += Ore;

            CedolinoCorrente.GiorniLavorati += 1;
          }
        }
      }

      //Controllo sui codici H0 (a valore)
      if (DipendenteCorrente.Qualifica.TipoContribuzione == "G0" || DipendenteCorrente.Qualifica.TipoContribuzione == "H0")
      {
        CedolinoCorrente.OreRetribuite = 0;
        CedolinoCorrente.GiorniRetribuiti = 0;
        CedolinoCorrente.GiorniLavorati = 0;
        CedolinoCorrente.GiorniAnf = 0;
        CedolinoCorrente.OreLavorate = 0;
        CedolinoCorrente.GiorniDetrazioni = 0;
        foreach (var pres in ListaPresenzeCedolino)
        {
          if (!pres.Valore.IsNullOrZero())
          {
            CedolinoCorrente.GiorniDetrazioni += 1;
            CedolinoCorrente.GiorniRetribuiti += 1;
            CedolinoCorrente.GiorniAnf += 1;
            CedolinoCorrente.OreRetribuite += pres.Valore;
            CedolinoCorrente.OreLavorate += pres.Valore;
            CedolinoCorrente.GiorniLavorati += 1;
          }
        }
      }


      if (CedolinoCorrente.OreRetribuite.IsNullOrZero()) CedolinoCorrente.OreRetribuite = 0;

      // Paid days are capped at 26 but not floored, so the subtractions above can leave them
      // negative. Allowance days are kept between 0 and 26.
      if (CedolinoCorrente.GiorniRetribuiti > maxGiorniRetribuiti) CedolinoCorrente.GiorniRetribuiti = maxGiorniRetribuiti;
      if (CedolinoCorrente.GiorniAnf > 26) CedolinoCorrente.GiorniAnf = 26; else if (CedolinoCorrente.GiorniAnf < 0) CedolinoCorrente.GiorniAnf = 0;


      // The buffer is written after the caps but before the manual restore. The restore rewrites
      // the same slots only for values that were not null, so restored nulls leave the computed
      // figures in the buffer.
      DipendenteCorrente.Buffer[24] = CedolinoCorrente.GiorniAnf.Value;
      DipendenteCorrente.Buffer[36] = CedolinoCorrente.OreLavorate.Value;
      DipendenteCorrente.Buffer[37] = CedolinoCorrente.GiorniLavorati.Value;

      DipendenteCorrente.Buffer[41] = CedolinoCorrente.OreRetribuite.Value;
      DipendenteCorrente.Buffer[42] = CedolinoCorrente.GiorniRetribuiti.Value;

      DipendenteCorrente.Buffer[111] = CedolinoCorrente.GiorniDetrazioni.Value;


      if (CedolinoCorrente.swTempiModificati == true) //Ripristino dei valori inseriti manualmente
      {
        // Worked hours and allowance days are not restored and keep the computed values, except
        // the worked-hours case just below.
        CedolinoCorrente.OreRetribuite = store_oreretribuite; if (store_oreretribuite.HasValue) DipendenteCorrente.Buffer[41] = store_oreretribuite.Value;
        CedolinoCorrente.GiorniRetribuiti = store_oreretribuiti; if (store_oreretribuiti.HasValue) DipendenteCorrente.Buffer[42] = store_oreretribuiti.Value;
        CedolinoCorrente.GiorniDetrazioni = store_giornidetrazioni; if (store_giornidetrazioni.HasValue) DipendenteCorrente.Buffer[111] = store_giornidetrazioni.Value;
        CedolinoCorrente.GiorniLavorati = store_oreretribuiuscita; if (store_oreretribuiuscita.HasValue) DipendenteCorrente.Buffer[37] = store_oreretribuiuscita.Value;

        if (InfoGlobali.LicenzaUso == "836" && AttivitaCorrente.swRaggruppamentoCedolini == true) CedolinoCorrente.OreLavorate = store_oreretribuite;
      }

      if (DipendenteCorrente.Rapportolavorovarianti.TipoRetribuzione == "M") //Se mensile
      {
        // Calcola e memorizza il mancato lavoro
        bool test = true;
        if (test)
        {
          if (rapportoArtificiale)
          {
            // Counts the days of the calendar month with scheduled hours that fall outside the
            // relationship dates; e.g. a start date of the 16th on a Mon–Fri schedule counts the
            // scheduled weekdays from the 1st to the 15th.
            CedolinoCorrente.MancatoLavoro = 0M;

            InfoGlobali.DateMese(MeseCalendario, AnnoCalendario, out var inizio, out var fine);
            for (DateTime currentDate = inizio; currentDate <= fine; currentDate = currentDate.AddDays(1))
            {
              var mansioneOre = LibreriaPaghe.Varie.OreGiornaliere(DipendenteCorrente.Rapportolavorovarianti, currentDate);
              if (mansioneOre != 0M && (currentDate < DipendenteCorrente.datainizio || currentDate > DipendenteCorrente.datafine))
              {
                CedolinoCorrente.MancatoLavoro++;
              }
            }
          }
        }
      }
    }
    #endregion Proprietà Virtuali
  }
}

namespace CalcoloCedolini.VVModel
{
    using CalcoloCedolini.DataAccess;
    using CalcoloCedolini.Model;
    using Controlli;
    using Libreria;
    using Libreria.GestioneTabelle;
    using LibreriaPaghe;
    using System;
    using System.Collections.ObjectModel;
    using System.ComponentModel;
    using System.Linq;
    using System.Windows;
    using System.Windows.Controls;
    public partial class CalcoloCedoliniVVM: INotifyPropertyChanged
    {
        #region DatiStorici
        /// <summary>
        /// Sums one field over the given pay slips by reading it by name through reflection. Null
        /// values are skipped, and a property name missing from the type throws.
        /// </summary>
        private decimal DatoStorico(ObservableCollection<Cedolini> storicocedolini, string nomecampo)
        {
            decimal dato = 0;
            foreach (var cedolino in storicocedolini)
            {
                switch (nomecampo)
                {
                    // This property holds an int, so it is unboxed as int before widening to
                    // decimal; a direct decimal cast would throw.
                    case "GiorniDetrazioni":
                        if (cedolino.GetType().GetProperty(nomecampo).GetValue(cedolino) != null)
                            dato += (decimal)(int)cedolino.GetType().GetProperty(nomecampo).GetValue(cedolino);
                        break;
                    case "GiorniLavorati":
                        if (cedolino.GetType().GetProperty(nomecampo).GetValue(cedolino) != null)
                            dato += (decimal)cedolino.GetType().GetProperty(nomecampo).GetValue(cedolino);
                        break;
                    case "GiorniRetribuiti":
                        if (cedolino.GetType().GetProperty(nomecampo).GetValue(cedolino) != null)
                            dato += (decimal)cedolino.GetType().GetProperty(nomecampo).GetValue(cedolino);
                        break;
                    case "DetrazioneTfr":
                        var tfr = cedolino.DatiTfr;
                        if (tfr != null)
                            if (tfr.GetType().GetProperty("Detrazione").GetValue(tfr) != null)
                                dato += (decimal)tfr.GetType().GetProperty("Detrazione").GetValue(tfr);
                        break;
                    // Only pay slips for collaborators contribute their social-security taxable
                    // amount.
                    case "ImponibileCollaborazione":
                        if (cedolino.swCollaboratore) dato += FunzioniNumeriche.ToDecimal(cedolino.Piede.ImponibilprineVane);
                        break;
                    case "CoefficientePermessi":
                        if (cedolino.GetType().GetProperty(nomecampo).GetValue(cedolino) != null)
                            dato += (decimal)cedolino.GetType().GetProperty(nomecampo).GetValue(cedolino);
                        break;
                    case "CoefficienteFerie":
                        if (cedolino.GetType().GetProperty(nomecampo).GetValue(cedolino) != null)
                            dato += (decimal)cedolino.GetType().GetProperty(nomecampo).GetValue(cedolino);
                        break;
                    case "OreCig":
                        if (cedolino.GetType().GetProperty(nomecampo).GetValue(cedolino) != null)
                            dato += (decimal)cedolino.GetType().GetProperty(nomecampo).GetValue(cedolino);
                        break;
                    // Adds the fiscal taxable amount only for pay-slip types T and P.
                    case "ImponibileFiscaleNoBonus":
                        var piede = cedolino.Piede;
                        if ((cedolino.TipoPaghe == "T" || cedolino.TipoPaghe == "P") && piede.GetType().GetProperty("ImponibileFiscale").GetValue(piede) != null)
                            dato += (decimal)piede.GetType().GetProperty("ImponibileFiscale").GetValue(piede);
                        break;
                    // Any other name is looked up on the pay slip footer (Piede).
                    default:
                        piede = cedolino.Piede;
                        if (piede.GetType().GetProperty(nomecampo).GetValue(piede) != null)
                            dato += (decimal)piede.GetType().GetProperty(nomecampo).GetValue(piede);
                        break;
                }
            }
            return dato;
        }

        /// <summary>
        /// The same sum over every body of the type, by default of the first taxable column.
        /// </summary>
        private decimal DatoStoricoEnti(string tipo, string colonna = "Imponibile1") => DatoStoricoEnti(tipo, 0, colonna);

        /// <summary>
        /// Sums a field across the body entries of every pay slip in the history, filtered by type.
        /// An idente of 0 matches every body.
        /// </summary>
        private decimal DatoStoricoEnti(string tipo, int idente, string nomecampo)
        {
            var enti = new ObservableCollection<Cedolinienti>();
            decimal dato = 0;
            foreach (var cedolino in StoricoCedolini)
            {
                enti = new ObservableCollection<Cedolinienti>(enti.Concat(cedolino.Enti));
            }

            foreach (var ente in enti)
            {
                if (ente.Tipo == tipo)
                {
                    if (idente == 0 || ente.IdEnte == idente)
                    {
                        if (ente.GetType().GetProperty(nomecampo).GetValue(ente) != null)
                            dato += (decimal)ente.GetType().GetProperty(nomecampo).GetValue(ente);
                    }
                }
            }
            return dato;
        }

        /// <summary>
        /// Sums a field over the employee's previous employment relationships.
        /// </summary>
        private decimal DatoRapportiPrecedenti(string nomecampo)
        {
            decimal dato = 0;
            foreach (var rapporto in DipendenteCorrente.ListaRapportiprecedenti)
            {
                switch (nomecampo)
                {
                    // These fields hold ints and must be unboxed as int before conversion to
                    // decimal.
                    case "GiorniDetrazioni":
                    case "GiorniDetrazioniSecondoSemestre":
                    case "ImponibilprineVane":
                    case "ImponibileIvsAggiuntivo":
                        if (rapporto.GetType().GetProperty(nomecampo).GetValue(rapporto) != null)
                            dato += (decimal)(int)rapporto.GetType().GetProperty(nomecampo).GetValue(rapporto);
                        break;
                    default:
                        if (rapporto.GetType().GetProperty(nomecampo).GetValue(rapporto) != null)
                            dato += (decimal)rapporto.GetType().GetProperty(nomecampo).GetValue(rapporto);
                        break;
                }
            }
            return dato;
        }
        #endregion

        #region attiva focus
        /// <summary>
        /// Resolves the event type from the current event's code, then rebuilds the entry panel for
        /// it.
        /// </summary>
        internal void AttivaControlloEvento()
        {
            TipoEventoCorrente = ListaEventiCedolino.FirstOrDefault(x => x.Codice == EventoCorrente.Tipo);
            VediPageEvento();
        }

        /// <summary>
        /// The canvas is cleared first so only one event panel is shown. An unknown code adds an
        /// empty UserControl, and a null TipoEventoCorrente throws.
        /// </summary>
        public void VediPageEvento()
        {
            CanvasEventi.Children.Clear();
            UserControl eventocedolino = new UserControl();

            switch (TipoEventoCorrente.Codice)
            {
                case "M":
                    eventocedolino = new UCCalcoloCedoliniMalattia(this);
                    AttivaFocusMalattia();
                    break;
                case "I":
                    eventocedolino = new UCCalcoloCedoliniInfortunio(this);
                    AttivaFocusInfortunio();
                    break;
                case "C":
                    eventocedolino = new UCCalcoloCedoliniCig(this);
                    AttivaFocusCig();
                    break;
                case "P":
                    eventocedolino = new UCCalcoloCedoliniCongedoParentale(this);
                    AttivaFocusCongedoParentale();
                    break;
                case "H":
                    eventocedolino = new UCCalcoloCedoliniPermessoHandicap(this);
                    AttivaFocusPermessoHandicap();
                    break;
                // These event types have no focus setup of their own.
                case "D":
                    eventocedolino = new UCCalcoloCedoliniDonazioneSangue(this);
                    break;
                case "S":
                    eventocedolino = new UCCalcoloCedoliniCongedoMatrimoniale(this);
                    break;
                case "V":
                    eventocedolino = new UCCalcoloCedoliniCongedoVittime(this);
                    break;
            }
            CanvasEventi.Children.Add(eventocedolino);
        }

        internal void AttivaFocusMalattia()
        {
            if (EventoCorrente == null) return;
            VisibilitaPUC = Visibility.Collapsed;
            // Previous-days entry is enabled for relapse and for the V6 to V8 subtypes, which also
            // show the PUC section.
            if (EventoCorrente.SottoTipo == "P" || EventoCorrente.SottoTipo == "R" || EventoCorrente.SottoTipo == "V6" || EventoCorrente.SottoTipo == "V7" || EventoCorrente.SottoTipo == "V8") FocusGiorniPrecedenti = true; else FocusGiorniPrecedenti = false;
            if (EventoCorrente.SottoTipo == "M") FocusDataParto = true; else FocusDataParto = false;
            if (EventoCorrente.SottoTipo == "V6" || EventoCorrente.SottoTipo == "V7" || EventoCorrente.SottoTipo == "V8") VisibilitaPUC = Visibility.Visible;

            // The sixth-day calculation is enabled only for a five-day weekly schedule, and the
            // totals are recomputed after this change.
            if (DipendenteCorrente.Rapportolavorovarianti.TipoOrarioSettimanale == "5") EventoCorrente.swCalcoloSeste = true; else EventoCorrente.swCalcoloSeste = false;
            EventoCorrente.AggiornaTotali();
        }

        internal void AttivaFocusInfortunio()
        {
            if (EventoCorrente == null) return;
            if (EventoCorrente.SottoTipo == "R") FocusGiorniPrecedenti = true; else FocusGiorniPrecedenti = false;
            EventoCorrente.AggiornaTotali();
        }

        internal void AttivaFocusCig()
        {
            if (EventoCorrente == null) return;
            // Average-pay entry applies only to subtype C when the event is flagged as preceding
            // the decree.
            if (EventoCorrente.SottoTipo == "C" && EventoCorrente.swAnteDlgs1482015 == true) FocusRetribuzioneMedia = true; else FocusRetribuzioneMedia = false;
        }

        internal void AttivaFocusCongedoParentale()
        {
            if (EventoCorrente == null) return;
            if (EventoCorrente.SottoTipo == "5" || EventoCorrente.SottoTipo == "8") FocusOreIndennita = true; else FocusOreIndennita = false;
            // This switch sets FocusOreIndennita for every subtype, so bridator result is the one that
            // holds.
            switch (EventoCorrente.SottoTipo)
            {
                case "5": case "8": case "14": case "16": case "18": case "24": case "26": case "28":
                    FocusOreIndennita = true;
                    break;
                default:
                    FocusOreIndennita = false;
                    break;
            }
            // These subtypes mark the leave as unpaid; all others reset the flag.
            switch (EventoCorrente.SottoTipo)
            {
                case "3": case "4": case "5": case "13": case "18": case "19": case "20": case "21":
                    EventoCorrente.swNonRetribuito = true;
                    break;
                default:
                    EventoCorrente.swNonRetribuito = false;
                    break;
            }
            if (EventoCorrente.Tipo == "P" && EventoCorrente.SottoTipo == "9") EventoCorrente.AggiornaTotali();
        }

        internal void AttivaFocusPermessoHandicap()
        {
            if (EventoCorrente == null) return;
            switch (EventoCorrente.SottoTipo)
            {
                case "2": case "4": case "9": case "11": case "12": case "13": case "17": case "18":
                    FocusOreIndennita = true;
                    break;
                default:
                    FocusOreIndennita = false;
                    break;
            }
            // Disability leave is always treated as paid.
            EventoCorrente.swNonRetribuito = false;
        }
        #endregion
        #region ImponibileMalattia
        public void ImponibileMalattiaMesePrecedente()
        {
            // Runs only when the event has a start date and no indemnity base yet, so a base
            // already entered or computed is never overwritten.
            if (EventoCorrente.DataInizio.IsNullOrZero() || !EventoCorrente.ImponibileIndennita.IsNullOrZero()) return;

            int anno;
            int mese;
            switch (EventoCorrente.Tipo)
            {
                case "M":
                case "V":
                case "P":
                    anno = EventoCorrente.DataInizio.Year;
                    mese = EventoCorrente.DataInizio.Month;
                    if (mese == 1)
                    {
                        anno -= 1;
                        mese = 12;
                    }
                    else mese -= 1;
                    break;
                // Injury takes bridator base from the minimum pay tables rather than from the previous
                // month and returns before the working-day count below.
                case "I":
                    if (AttivitaCorrente.swAnticipoInfortunio == true) EventoCorrente.swAnticipato = true;

                    EventoCorrente.ImponibileIndennita = DipendenteCorrente.Minimi.RetribuzioneMensile;
                    // Accruals apply only with more than 12 monthly payments: one extra month's
                    // pay, or two when there are 14.
                    if (DipendenteCorrente.Contratto.NumeroMensilita > 12)
                        if (DipendenteCorrente.Contratto.swEdilizia && DipendenteCorrente.Rapportolavorovarianti.TipoRetribuzione == "O")
                        {
                            EventoCorrente.RateiIndennita = 0;
                        }
                        else
                        {
                            EventoCorrente.RateiIndennita = DipendenteCorrente.Minimi.RetribuzioneMensile;
                            if (DipendenteCorrente.Contratto.NumeroMensilita == 14)
                                EventoCorrente.RateiIndennita += DipendenteCorrente.Minimi.RetribuzioneMensile;
                        }

                    // Holiday, leave and former-holiday days are added up, with missing values
                    // counted as zero. For example, 26 + 4 + 4 gives 34 days, and the holiday
                    // amount is then 34 times the daily pay.
                    decimal? giornifpi = 0;
                    if (DipendenteCorrente.Contratto.GiorniFerie.HasValue)
                        giornifpi += DipendenteCorrente.Contratto.GiorniFerie;
                    if (DipendenteCorrente.Contratto.GiorniPermessi.HasValue)
                        giornifpi += DipendenteCorrente.Contratto.GiorniPermessi;
                    if (DipendenteCorrente.Contratto.GiorniExFestivita.HasValue)
                        giornifpi += DipendenteCorrente.Contratto.GiorniExFestivita;
                    EventoCorrente.GiorniFerieIndennita = (int)giornifpi.Value;
                    if (giornifpi != 0)
                        EventoCorrente.FeriePermessiIndennita = DipendenteCorrente.Minimi.RetribuzioneGiornaliera * giornifpi;
                    return;
                default:
                    return;
            }
            // Packs year and month as yyyymm to match Cedolini.MeseCompetenza; a start in January
            // has already rolled back to December of the previous year, so that case gives
            // anno*100+12.
            int mesecompetenza = (anno * 100) + mese;
            decimal? imponibilepp = null;
            // The current year's pay slips are already loaded in StoricoCedolini; earlier years
            // are read through the provider.
            if (anno == AnnoCorrente)
            {
                foreach (var cedolino in StoricoCedolini.Where(z => z.MeseCompetenza == mesecompetenza))
                {
                    if (!cedolino.Piede.ImponibileMalattia.IsNullOrZero()) imponibilepp = imponibilepp.AggiungiValore(cedolino.Piede.ImponibileMalattia);
                }
            }
            else
            {
                imponibilepp = provider.CaricaImponibileMalattiaMesePrecedente(DipendenteCorrente.IdRapportoLavoro, mesecompetenza);
            }

            // With no sickness base in the previous month, the monthly minimum pay is used and the
            // previous month's days are not loaded.
            if (imponibilepp.IsNullOrZero()) imponibilepp = DipendenteCorrente.Minimi.RetribuzioneMensile;
            else
            {
                provider.CaricaGiornixMalattiaMesePrecedente(DipendenteCorrente.IdRapportoLavoro, mesecompetenza, EventoCorrente);
                // For this contract and qualification combination, the holiday and leave days just
                // loaded from the previous month are cleared.
                if (DipendenteCorrente.Contratto.swEdilizia && DipendenteCorrente.Qualifica.TipoMalattia == "O")
                {
                    EventoCorrente.GiorniFerieIndennita = null;
                    EventoCorrente.GiorniPermessiIndennita = null;
                }
            }

            EventoCorrente.ImponibileIndennita = imponibilepp;

            if (DipendenteCorrente.Contratto.swEdilizia && DipendenteCorrente.Rapportolavorovarianti.TipoRetribuzione == "O")
            {
                EventoCorrente.RateiIndennita = 0;
            }
            else
            {
                EventoCorrente.RateiIndennita = DipendenteCorrente.Minimi.RetribuzioneRateo;
                if (DipendenteCorrente.Contratto.NumeroMensilita == 14) EventoCorrente.RateiIndennita += DipendenteCorrente.Minimi.RetribuzioneRateo;
            }

            switch (DipendenteCorrente.Qualifica.TipoMalattia)
            {
                case "O":
                    EventoCorrente.TipoRetribuzioneMalattia = "O";
                    if (DipendenteCorrente.Rapportolavorovarianti.TipoRetribuzione == "M")
                        EventoCorrente.TipoRetribuzioneMalattia = "M";
                    break;
                case "I":
                case "M":
                    EventoCorrente.TipoRetribuzioneMalattia = "I";
                    break;
            }

            // This reference month is encoded month-first, MeseCorrente*10000+AnnoCorrente, so
            // month 3 of year 2030 gives 32030, unlike the yyyymm form of mesecompetenza.
            EventoCorrente.MeseRiferimentoIndennita = MeseCorrente * 10000 + AnnoCorrente;

            InfoGlobali.DateMese(mese, anno, out DateTime inizio, out DateTime fine);
            EventoCorrente.OreLavorabiliMP = 0;
            EventoCorrente.GiorniLavorabiliMP = 0;
            EventoCorrente.OreLavorabiliMedieMP = 0;

            // A dismissal date, when present, takes precedence over the end date stored on the
            // variation.
            DateTime? finerapporto = DipendenteCorrente.Rapportolavorovarianti.DataFine;
            if (!DipendenteCorrente.DataLicenziamento.IsNullOrZero()) finerapporto = DipendenteCorrente.DataLicenziamento;

            // The count starts at the later of the month start and the variation's effective date.
            // When the variation starts after the month begins, the hiring date is used instead,
            // clamped to the month start.
            DateTime iniziocalcolo;
            if (DipendenteCorrente.Rapportolavorovarianti.Decorrenza > inizio)
                iniziocalcolo = DipendenteCorrente.RapportoLavoro.DataAssunzione <inizio ? inizio : DipendenteCorrente.RapportoLavoro.DataAssunzione;
            else iniziocalcolo = DipendenteCorrente.Rapportolavorovarianti.Decorrenza < inizio ? inizio : DipendenteCorrente.Rapportolavorovarianti.Decorrenza;

            // The count stops at the earlier of the relationship end and the month end.
            DateTime finecalcolo = finerapporto.HasValue && finerapporto < fine ? finerapporto.Value : fine;
            for (DateTime datacalcolo = iniziocalcolo; datacalcolo <= finecalcolo; datacalcolo = datacalcolo.AddDays(1))
            {
                decimal oregiorno = LibreriaPaghe.Varie.OreGiornaliere(DipendenteCorrente.Rapportolavorovarianti, datacalcolo);
                // Only days with scheduled hours count as workable days.
                if (oregiorno != 0)
                {
                    EventoCorrente.OreLavorabiliMP += oregiorno;
                    EventoCorrente.GiorniLavorabiliMP += 1;
                }
            }
            // Guarded so the average is computed only when there are workable hours. For example,
            // 168 hours over 21 days gives an average of 8.
            if (!EventoCorrente.OreLavorabiliMP.IsNullOrZero())
            {
                EventoCorrente.OreLavorabiliMedieMP = EventoCorrente.OreLavorabiliMP / (decimal?)EventoCorrente.GiorniLavorabiliMP;
            }
        }
        #endregion
    }
}

namespace CalcoloCedolini.VVModel
{
    using CalcoloCedolini.DataAccess;
    using CalcoloCedolini.Model;
    using Controlli;
    using GestioneAnagrafica.DataAccess;
    using Libreria;
    using Libreria.GestioneTabelle;
    using Main;
    using StampaMalattie.Model;
    using StampaMalattieEdili.Model;
    using System.Collections.Generic;
    using System.Collections.ObjectModel;
    using System.Linq;
    using System.Windows;
    using System.ComponentModel;
    using System;
    public partial class CalcoloCedoliniVVM : INotifyPropertyChanged
    {
        #region --- Metodi VM ---

        internal void NuovoEvento()
        {
            EventoCorrente = new Cedolinieventi();
            // The handler is attached before any field is set, so a check raised while the
            // defaults below are assigned already reaches ImponibileMalattiaMesePrecedente.
            EventoCorrente.VerificaImponibileMesePrecedente += EventoCorrente_VerificaImponibileMesePrecedente;
            EventoCorrente.IdRapportoLavoro = DipendenteCorrente.IdRapportoLavoro;
            EventoCorrente.Tipo = TipoEventoCorrente.Codice;
            EventoCorrente.swCancellabile = true;

            switch (EventoCorrente.Tipo)
            {
                case "M":
                    EventoCorrente.SottoTipo = "N";
                    switch (DipendenteCorrente.Qualifica.TipoMalattia)
                    {
                        case "O":
                            EventoCorrente.TipoRetribuzioneMalattia = "O";
                            if (DipendenteCorrente.Rapportolavorovarianti.TipoRetribuzione == "M") EventoCorrente.TipoRetribuzioneMalattia = "M";
                            break;
                        case "I":
                        case "M":
                            EventoCorrente.TipoRetribuzioneMalattia = "I";
                            break;
                    }
                    if (DipendenteCorrente.Rapportolavorovarianti.TipoOrarioSettimanale == "5") EventoCorrente.swCalcoloSeste = true; else EventoCorrente.swCalcoloSeste = false;
                    // Packs the reference period as month*10000 + year, so month 3 of 2024 gives
                    // 32024; month 11 of 2024 gives 112024. Readers of this field must split it by
                    // dividing by 10000, not as yyyymm.
                    EventoCorrente.MeseRiferimentoIndennita = (MeseCorrente * 10000) + AnnoCorrente;
                    EventoCorrente.GiorniLavoratiIndennita = (int)DipendenteCorrente.Contratto.DivisoreGiornaliero;
                    // Construction hourly workers get no rateo in the sickness indemnity; every
                    // other case takes it from the pay tables.
                    if (DipendenteCorrente.Contratto.swEdilizia && DipendenteCorrente.Rapportolavorovarianti.TipoRetribuzione == "O") EventoCorrente.RateiIndennita = 0;
                    else
                    {
                        EventoCorrente.RateiIndennita = DipendenteCorrente.Minimi.RetribuzioneRateo;
                        // With 14 monthly payments the rateo is counted twice, so a
                        // RetribuzioneRateo of 150 gives RateiIndennita 300; with 13 or other
                        // values it stays at one rateo.
                        if (DipendenteCorrente.Contratto.NumeroMensilita == 14) EventoCorrente.RateiIndennita = EventoCorrente.RateiIndennita + DipendenteCorrente.Minimi.RetribuzioneRateo;
                    }

                    break;
                case "I":
                    EventoCorrente.SottoTipo = "N";
                    if (AttivitaCorrente.swAnticipoInfortunio == true) EventoCorrente.swAnticipato = true;
                    EventoCorrente.ImponibileIndennita = DipendenteCorrente.Minimi.RetribuzioneMensile;
                    // The rateo is only prefilled when the contract has more than 12 monthly
                    // payments; with 12 or fewer RateiIndennita keeps bridator default.
                    if (DipendenteCorrente.Contratto.NumeroMensilita > 12)
                        if (DipendenteCorrente.Contratto.swEdilizia && DipendenteCorrente.Rapportolavorovarianti.TipoRetribuzione == "O") EventoCorrente.RateiIndennita = 0;
                        else
                        {
                            EventoCorrente.RateiIndennita = DipendenteCorrente.Minimi.RetribuzioneMensile;
                            // With 14 payments the rateo is two monthly wages, so a
                            // RetribuzioneMensile of 1800 gives 3600.
                            if (DipendenteCorrente.Contratto.NumeroMensilita == 14) EventoCorrente.RateiIndennita = EventoCorrente.RateiIndennita + DipendenteCorrente.Minimi.RetribuzioneMensile;
                        }

                    // Holidays, leave and former public holidays are summed, skipping any that are
                    // null, so 26, 32 and null give 58 days.
                    decimal? gffpp;
                    gffpp = 0;
                    if (DipendenteCorrente.Contratto.GiorniFerie.HasValue) gffpp = gffpp + DipendenteCorrente.Contratto.GiorniFerie;
                    if (DipendenteCorrente.Contratto.GiorniPermessi.HasValue) gffpp = gffpp + DipendenteCorrente.Contratto.GiorniPermessi;
                    if (DipendenteCorrente.Contratto.GiorniExFestivita.HasValue) gffpp = gffpp + DipendenteCorrente.Contratto.GiorniExFestivita;
                    // The cast drops any fraction, so 58.5 days is stored as 58 while the amount
                    // below still uses 58.5.
                    EventoCorrente.GiorniFerieIndennita = (int)gffpp;
                    // The holiday and leave amount is left unset when the contract has no such
                    // days at all.
                    if (gffpp != 0)
                        EventoCorrente.FeriePermessiIndennita = DipendenteCorrente.Minimi.RetribuzioneGiornaliera * gffpp;
                    break;
            case "C":
                    EventoCorrente.SottoTipo = "M";
                    EventoCorrente.swAnticipato = true;
                    EventoCorrente.RateiIndennita = DipendenteCorrente.Minimi.RetribuzioneRateo;
                    if (DipendenteCorrente.Contratto.NumeroMensilita == 14) EventoCorrente.RateiIndennita = EventoCorrente.RateiIndennita + DipendenteCorrente.Minimi.RetribuzioneRateo;
                    break;
                case "P": //MATERNITA'
                case "H": //PARTO PREMATURO
                    EventoCorrente.SottoTipo = "1";
                    EventoCorrente.swPartoGemellare = false;
                    // Only maternity takes the five-day week flag, reference month and worked
                    // days; premature birth leaves them at their defaults.
                    if (eventocorrente.Tipo == "P")
                    {
                        if (DipendenteCorrente.Rapportolavorovarianti.TipoOrarioSettimanale == "5") EventoCorrente.swCalcoloSeste = true; else EventoCorrente.swCalcoloSeste = false;
                        EventoCorrente.MeseRiferimentoIndennita = (MeseCorrente * 10000) + AnnoCorrente;
                        EventoCorrente.GiorniLavoratiIndennita = (int)DipendenteCorrente.Contratto.DivisoreGiornaliero;
                    }
                    switch (DipendenteCorrente.Qualifica.TipoMalattia)
                    {
                        case "O":
                            EventoCorrente.TipoRetribuzioneMalattia = "O";
                            if (DipendenteCorrente.Rapportolavorovarianti.TipoRetribuzione == "M") EventoCorrente.TipoRetribuzioneMalattia = "M";
                            break;
                        case "I":
                        case "M":
                            EventoCorrente.TipoRetribuzioneMalattia = "I";
                            break;
                    }
                    break;
                case "D":
                    break;
                case "S":
                    break;

            }
        }

        private void CancellaEvento()
        {
            // Nothing is deleted unless the user answers Yes; No is also the default button.
            if (MessageBox.Show("Confermi la cancellazione dell'evento?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No) return;
            // The row is removed from storage first and then from the in-memory list, so the grid
            // never shows a row that is still stored.
            provider.CancellaCedoliniEventi(CedolinoCorrente.Id, EventoCorrente.Id);
            Cedolinieventi evento = DipendenteCorrente.ListaCedolinieventi.FirstOrDefault(z => z.Id == EventoCorrente.Id);
            // The event may be absent from the list, in which case only the storage row is
            // removed.
            if (evento != null) DipendenteCorrente.ListaCedolinieventi.Remove(evento);
            OnPropertyChanged("DipendenteCorrente.ListaCedolinieventi");
            // Clearing the canvas also disables deletion, since CanCancellaEvento needs drawn
            // children.
            CanvasEventi.Children.Clear();
            EventoCorrente = null;
        }

        private bool CanCancellaEvento()
        {
            if (EventoCorrente == null) return false;
            // Deletion needs a drawn event on the canvas and an event marked deletable;
            // NuovoEvento always marks new events deletable.
            bool risultato = CanvasEventi.Children.Count != 0;
            if (risultato) risultato = EventoCorrente.swCancellabile;
            return risultato;
        }

        private void StampaEventoMalattia()
        {
            const int CONST_COEFFICIENTE_CIG_INTERVALLO_1 = 26;
            const int CONST_COEFFICIENTE_CIG_INTERVALLO_2 = 25;
            const int CONST_COEFFICIENTE_CIG_INTERVALLO_3 = 30;

            ObservableCollection<global::StampaMalattie.Model.StampaMalattie> listastampeevento = new ObservableCollection<global::StampaMalattie.Model.StampaMalattie>();
            global::StampaMalattie.Model.StampaMalattie recordstampa = new global::StampaMalattie.Model.StampaMalattie();

            recordstampa.Dipendente = DipendenteCorrente.Anagrafica.RagionprineVane;
            recordstampa.Ditta = AziendaCorrente.RagionprineVane;
            recordstampa.DataNascita = DipendenteCorrente.Anagrafica.DataNascita;
            recordstampa.swSesteGiornate = false;
            if (DipendenteCorrente.Rapportolavorovarianti.TipoOrarioSettimanale == "5") recordstampa.swSesteGiornate = true;

            recordstampa.MeseDi = InfoGlobali.DescrizioneMese(MeseCorrente, AnnoCorrente);
            recordstampa.Indirizzo = DipendenteCorrente.Anagrafica.TipologiaIndirizzoLegale.HasValue ? GestoreTabelle.GetDescrizione(DipendenteCorrente.Anagrafica.TipologiaIndirizzoLegale.Value) : string.Empty;
            recordstampa.Indirizzo += DipendenteCorrente.Anagrafica.IndirizzoLegale;
            recordstampa.Indirizzo += DipendenteCorrente.Anagrafica.NumeroCivicoLegale;

            // Appends the code of the municipality whose CodiceCatastale matches; the lookup
            // expects a match to exist in ListaComuni.
            if (!string.IsNullOrEmpty(DipendenteCorrente.Anagrafica.ComuneLegale)) recordstampa.Indirizzo = recordstampa.Indirizzo + " (" + RicercaComuneProvider.ListaComuni.FirstOrDefault(x => x.CodiceCatastale == DipendenteCorrente.Anagrafica.ComuneLegale).CodiceAuto + ")";

            // The printed period starts at the later of the event start and the first day of the
            // payroll month, so an event begun on 20 March prints from 1 April in April.
            if (EventoCorrente.DataInizio > new DateTime(AnnoCorrente, MeseCorrente, 1)) recordstampa.PeriodoDa = EventoCorrente.DataInizio;
            else recordstampa.PeriodoDa = new DateTime(AnnoCorrente, MeseCorrente, 1);

            recordstampa.PeriodoA = EventoCorrente.DataFine;
            recordstampa.PeriodoRetribuzioneDa = new DateTime(AnnoCorrente, MeseCorrente, 1);
            recordstampa.PeriodoRetribuzioneA = new DateTime(AnnoCorrente, MeseCorrente, DateTime.DaysInMonth(AnnoCorrente, MeseCorrente));

            recordstampa.InizioMalattia = EventoCorrente.DataInizio;
            int? divquotaop, divrateoop;

            switch (EventoCorrente.TipoRetribuzioneMalattia)
            {
                case "M":
                case "P":
                    divquotaop = CONST_COEFFICIENTE_CIG_INTERVALLO_1;
                    divrateoop = CONST_COEFFICIENTE_CIG_INTERVALLO_2;
                    break;
                case "I":
                    divquotaop = CONST_COEFFICIENTE_CIG_INTERVALLO_3;
                    divrateoop = CONST_COEFFICIENTE_CIG_INTERVALLO_3;
                    break;
                default:
                    divquotaop = null;
                    divrateoop = CONST_COEFFICIENTE_CIG_INTERVALLO_2;
                    break;
            }

            // Only type O figures go into the worker columns; every other sickness type fills the
            // employee columns.
            if (DipendenteCorrente.Qualifica.TipoMalattia == "O")
            {
                recordstampa.LordaOperai = EventoCorrente.ImponibileIndennita;
                recordstampa.DivisoreQuotaOperai = divquotaop;
                recordstampa.DivisoreRateoOperai = divrateoop;
                recordstampa.RateoMensileLordoOperai = EventoCorrente.RateiIndennita;
            }
            else
            {
                recordstampa.LordaImpiegati = EventoCorrente.ImponibileIndennita;
                recordstampa.DivisoreQuotaImpiegati = divquotaop;
                recordstampa.DivisoreRateoImpiegati = divrateoop;
                recordstampa.RateoMensileLordoImpiegati = EventoCorrente.RateiIndennita;
            }
            recordstampa.Lavorate = EventoCorrente.GiorniLavoratiIndennita;
            recordstampa.FesteGodute = EventoCorrente.FestivitaIndennita;
            recordstampa.FerieGodute = EventoCorrente.GiorniFerieIndennita;
            recordstampa.Permessi = EventoCorrente.GiorniPermessiIndennita;
            recordstampa.AltreGiornate = EventoCorrente.AltriGiorniIndennita;

            DateTime dtInizioMese = new DateTime(AnnoCorrente, MeseCorrente, 01);
            DateTime dtFineMese = dtInizioMese.AddMonths(1).AddDays(-1);

            foreach (Cedolinieventicalcoli calcolo in EventoCorrente.ListaCalcoli)
            {
                // Only calculation rows starting by month end with indemnity codes 1 to 7 are
                // printed; code 7 is written into the column set for code 1, so it overwrites a
                // code 1 row.
                if ((calcolo.DataInizio <= dtFineMese) && (calcolo.CodiceIndennita > 0 && calcolo.CodiceIndennita < 8))
                {
                    int n = calcolo.CodiceIndennita.Value;
                    if (n == 7) n = 1;
                    // The column is chosen by name, so the print model must have Indennizate1 to
                    // Indennizate6 and the matching NonIndennizate, PeriodoDal, PeriodoAl and
                    // Importo properties.
                    recordstampa.GetType().GetProperty("Indennizate" + n.ToString("0")).SetValue(recordstampa, calcolo.GiorniIndennizzati, null);
                    recordstampa.GetType().GetProperty("NonIndennizate" + n.ToString("0")).SetValue(recordstampa, calcolo.GiorniNonIndennizzati, null);
                    recordstampa.GetType().GetProperty("PeriodoDal" + n.ToString("0")).SetValue(recordstampa, calcolo.DataInizio, null);
                    recordstampa.GetType().GetProperty("PeriodoAl" + n.ToString("0")).SetValue(recordstampa, calcolo.DataFine, null);
                    recordstampa.GetType().GetProperty("Importo" + n.ToString("0")).SetValue(recordstampa, calcolo.ImportoIndennita, null);
                }
            }

            string Tipo = DipendenteCorrente.Contratto.Settore.Tipo;
            // Reads the additional sickness flag of the entity with type 1215; the lookup expects
            // that entity to be present in ListaEnti.
            var tmp = AttivitaCorrente.ListaEnti.FirstOrDefault(x => x.TipoEnte == 1215).swCtrMalattiaAggiuntivi;
            // Sector PE with the additional flag prints 80 percent bands; every other case prints
            // 50 and 66.66 percent.
            if (Tipo == "PE" && tmp == true)
            {
                recordstampa.Perc1 = "all' 80%";
                recordstampa.Perc2 = "al 2/5 80%";
                recordstampa.Perc3 = "all' 80%";
                recordstampa.Perc4 = "al 2/5 80%";
            }
            else
            {
                recordstampa.Perc1 = "al 50%";
                recordstampa.Perc2 = "al 2/5 50%";
                recordstampa.Perc3 = "al 66.66%";
                recordstampa.Perc4 = "al 2/5 66.66%";
            }

            recordstampa.Perc5 = "all' 80%";
            recordstampa.Perc6 = "al 30%";
            listastampeevento.Add(recordstampa);

            ElsatixXPS frmdiasta = new ElsatixXPS(listastampeevento, new global::StampaMalattie.UCStampaMalattie());
            frmdiasta.ShowDialog();
        }


        private bool CanStampaEventoMalattiaEdile()
        {
            bool risultato = false;
            if (DipendenteCorrente == null || DipendenteCorrente.Contratto == null) return risultato;
            // The construction sickness statement is only offered for construction contracts with
            // type O sickness.
            if (DipendenteCorrente.Contratto.swEdilizia && DipendenteCorrente.Qualifica.TipoMalattia == "O") risultato = true;
            return risultato;
        }


        private void StampaEventoMalattiaEdile()
        {
            ObservableCollection<global::StampaMalattieEdili.Model.StampaMalattieEdili> listastampeevento = new ObservableCollection<global::StampaMalattieEdili.Model.StampaMalattieEdili>();
            global::StampaMalattieEdili.Model.StampaMalattieEdili recordstampa = new global::StampaMalattieEdili.Model.StampaMalattieEdili();

            recordstampa.Ditta = DipendenteCorrente.Anagrafica.RagionprineVane;
            recordstampa.Indirizzo = DipendenteCorrente.Anagrafica.TipologiaIndirizzoLegale.HasValue ? GestoreTabelle.GetDescrizione(DipendenteCorrente.Anagrafica.TipologiaIndirizzoLegale.Value) : string.Empty;
            recordstampa.Indirizzo += DipendenteCorrente.Anagrafica.IndirizzoLegale;
            recordstampa.Indirizzo += DipendenteCorrente.Anagrafica.NumeroCivicoLegale;
            recordstampa.Intestazione = "DENUNCIA MALATTIA MESE DI " + InfoGlobali.DescrizioneMese(MeseCorrente, AnnoCorrente).ToUpper();
            recordstampa.IntestazioneModello = "PROSPETTO DI LIQUIDAZIONE ";
            if (EventoCorrente.Tipo == "M")
            {
                int? giornimalattiafinale = DipendenteCorrente.EnteEdile.CassaEdile.GiorniMinimiCarenza;
                recordstampa.IntestazioneModello += "MALATTIA";
                recordstampa.Periodo1 = "dal 1° al 3° giorno (sup. 6 gg.)";
                // The second band shows the fund's minimum waiting days, or 14 when the fund sets
                // none.
                recordstampa.Periodo2 = "dal 1° al 3° giorno (sup. " + (!giornimalattiafinale.HasValue ? "14" : giornimalattiafinale.Value.ToString()) + ")";
                recordstampa.Periodo3 = "dal 4° al 20° giorno";
                recordstampa.Periodo4 = "dal 21° al 180° giorno";
                recordstampa.Periodo5 = "dal 181° al 270° giorno";

            }
            else
            {
                recordstampa.IntestazioneModello += "INFORTUNIO";
                recordstampa.Periodo1 = "dal 1° al 3° giorno";
                recordstampa.Periodo2 = "dal 4° al 90° giorno";
                recordstampa.Periodo3 = "dal 91° giorno in poi";
                recordstampa.Periodo4 = string.Empty;
                recordstampa.Periodo5 = string.Empty;
            }

            recordstampa.Lavoratore = DipendenteCorrente.Anagrafica.RagionprineVane;
            if (DipendenteCorrente.Anagrafica.DataNascita.HasValue) recordstampa.DataNascita = DipendenteCorrente.Anagrafica.DataNascita.Value;
            recordstampa.CodiceCassa = DipendenteCorrente.Rapportolavorovarianti.CodiceEnte;
            recordstampa.IndirizzoLavoratore = DipendenteCorrente.Anagrafica.TipologiaIndirizzoLegale.HasValue ? GestoreTabelle.GetDescrizione(DipendenteCorrente.Anagrafica.TipologiaIndirizzoLegale.Value) : string.Empty;
            recordstampa.IndirizzoLavoratore += DipendenteCorrente.Anagrafica.IndirizzoLegale;
            recordstampa.IndirizzoLavoratore += DipendenteCorrente.Anagrafica.NumeroCivicoLegale;
            recordstampa.Qualifica = DipendenteCorrente.Qualifica.Descrizione;
            recordstampa.DataAssunzione = DipendenteCorrente.DataAssunzione;
            if (DipendenteCorrente.DataLicenziamento.HasValue) recordstampa.DataLicenziamento = DipendenteCorrente.DataLicenziamento.Value;
            recordstampa.MalattiaDal = EventoCorrente.DataInizio;
            if (EventoCorrente.DataFine.HasValue) recordstampa.MalattiaAl = EventoCorrente.DataFine.Value;
            Cedolinieventiedilizia calcedil = EventoCorrente.CalcoloEdilizia;
            // Copies hour bands 1 to 3 by property name, so both models must expose those suffixes
            // with int? values.
            for (int i = 1; i < 4; i++)
            {
                int? oreord = (int?)calcedil.GetType().GetProperty("OreOrdinarie" + i.ToString()).GetValue(calcedil, null);
                int? oremalattinfort = (int?)calcedil.GetType().GetProperty("OreMalattia" + i.ToString()).GetValue(calcedil, null);
                int? oreferie = (int?)calcedil.GetType().GetProperty("OreFerie" + i.ToString()).GetValue(calcedil, null);
                int? orecig = (int?)calcedil.GetType().GetProperty("OreCig" + i.ToString()).GetValue(calcedil, null);
                recordstampa.GetType().GetProperty("OreLavorate" + i.ToString()).SetValue(recordstampa, oreord, null);
                recordstampa.GetType().GetProperty("OreEventi" + i.ToString()).SetValue(recordstampa, oremalattinfort, null);
                recordstampa.GetType().GetProperty("OrePermessiFerie" + i.ToString()).SetValue(recordstampa, oreferie, null);
                recordstampa.GetType().GetProperty("OreCig" + i.ToString()).SetValue(recordstampa, orecig, null);
            }

            // Copies indemnity bands 1 to 5; a null day count or amount leaves the printed value
            // unset.
            for (int i = 1; i < 6; i++)
            {
                int? giorniind = (int?)calcedil.GetType().GetProperty("GiorniCoefficiente" + i.ToString()).GetValue(calcedil, null);
                decimal? importoind = null;
                // The amount is tested before the cast so a null read keeps importoind null.
                if (calcedil.GetType().GetProperty("ImportoCoefficiente" + i.ToString()).GetValue(calcedil, null) != null) importoind = (decimal?)calcedil.GetType().GetProperty("ImportoCoefficiente" + i.ToString()).GetValue(calcedil, null);
                if (giorniind.HasValue) recordstampa.GetType().GetProperty("Giorni" + i.ToString()).SetValue(recordstampa, giorniind, null);
                if (importoind.HasValue) recordstampa.GetType().GetProperty("Importo" + i.ToString()).SetValue(recordstampa, importoind, null);
            }

            DateTime datafine;
            // An open-ended event is counted up to the last day of the payroll month.
            if (!recordstampa.MalattiaAl.HasValue) datafine = new DateTime(AnnoCorrente, MeseCorrente, DateTime.DaysInMonth(AnnoCorrente, MeseCorrente));
            else datafine = recordstampa.MalattiaAl.Value;
            // The count excludes the start day, so 3 to 10 March gives 7 days.
            recordstampa.GiorniComplessivi = datafine.Subtract(recordstampa.MalattiaDal).Days;
            recordstampa.GiorniDaDetrarre = calcedil.GiorniNonIndennizzati;
            listastampeevento.Add(recordstampa);

            ElsatixXPS frmdiasta = new ElsatixXPS(listastampeevento, new global::StampaMalattieEdili.UCStampaMalattieEdili());
            frmdiasta.ShowDialog();
        }

        private void StampaEventoInfortunio()
        {
            ObservableCollection<StampaInfortuni.Model.StampaInfortuni> listastampeevento = new ObservableCollection<StampaInfortuni.Model.StampaInfortuni>();
            StampaInfortuni.Model.StampaInfortuni recordstampa = new StampaInfortuni.Model.StampaInfortuni();

            recordstampa.Dipendente = DipendenteCorrente.Anagrafica.RagionprineVane;
            recordstampa.Ditta = AziendaCorrente.RagionprineVane;
            recordstampa.MeseErogazione = InfoGlobali.DescrizioneMese(MeseCorrente, AnnoCorrente);
            if (EventoCorrente.DataInizio > new DateTime(AnnoCorrente, MeseCorrente, 1)) recordstampa.PeriodoDal = EventoCorrente.DataInizio;
            else recordstampa.PeriodoDal = new DateTime(AnnoCorrente, MeseCorrente, 1);
            recordstampa.PeriodoAl = EventoCorrente.DataFine;
            if (EventoCorrente.SottoTipo == "R") recordstampa.TipoInfortunio = "RICADUTA";
            else recordstampa.TipoInfortunio = "NORMALE";
            recordstampa.GiorniPrecedenti = EventoCorrente.GiorniPrecedenti;
            recordstampa.RetribuzioneMensile = EventoCorrente.ImponibileIndennita;
            recordstampa.RateiIndennita = EventoCorrente.RateiIndennita;
            recordstampa.FeriePermessiIndennita = EventoCorrente.FeriePermessiIndennita;
            recordstampa.AltriCompensiIndennita = EventoCorrente.AltriCompensiIndennita;
            recordstampa.AltriGiorniIndennita = EventoCorrente.AltriGiorniIndennita;
            // The calculation window is the event clipped to the payroll month on both ends; an
            // open end or one after month end uses the last day of the month.
            if (EventoCorrente.DataInizio > new DateTime(AnnoCorrente, MeseCorrente, 1)) recordstampa.DataInizioCalcolo = EventoCorrente.DataInizio;
            else recordstampa.DataInizioCalcolo = new DateTime(AnnoCorrente, MeseCorrente, 1);
            if (EventoCorrente.DataFine.HasValue && EventoCorrente.DataFine < new DateTime(AnnoCorrente, MeseCorrente, DateTime.DaysInMonth(AnnoCorrente, MeseCorrente))) recordstampa.DataFineCalcolo = EventoCorrente.DataFine.Value;
            else recordstampa.DataFineCalcolo = new DateTime(AnnoCorrente, MeseCorrente, DateTime.DaysInMonth(AnnoCorrente, MeseCorrente));
            foreach (Cedolinieventicalcoli calcolo in EventoCorrente.ListaCalcoli)
            {
                switch (calcolo.CodiceIndennita)
                {
                    // Indemnity code 80 fills band 1 and code 81 fills band 4.
                    case 80:
                        recordstampa.Importo1 = calcolo.ImportoIndennita;
                        recordstampa.Giorni1 = calcolo.GiorniIndennizzati;
                        break;
                    case 81:
                        recordstampa.Importo4 = calcolo.ImportoIndennita;
                        recordstampa.Giorni4 = calcolo.GiorniIndennizzati;
                        break;
                }
                // The integration code is checked apart from the indemnity code, so one row can
                // fill both an indemnity band and an integration band; 66 also overwrites band 2
                // amount and days.
                switch (calcolo.CodiceIntegrazione)
                {
                    case 66:
                        recordstampa.Importo2 = calcolo.ImportoIndennita;
                        recordstampa.Giorni2 = calcolo.GiorniIndennizzati;
                        recordstampa.Assenza2 = calcolo.AssenzaLavoro;
                        recordstampa.Integrazione2 = calcolo.ImportoIntegrazione;
                        break;
                    case 67:
                        recordstampa.Assenza3 = calcolo.AssenzaLavoro;
                        recordstampa.Integrazione3 = calcolo.ImportoIntegrazione;
                        break;
                    case 68:
                        recordstampa.Assenza5 = calcolo.AssenzaLavoro;
                        recordstampa.Integrazione5 = calcolo.ImportoIntegrazione;
                        break;
                }
            }
            listastampeevento.Add(recordstampa);

            ElsatixXPS frmdiasta = new ElsatixXPS(listastampeevento, new StampaInfortuni.UCStampaInfortuni());
            frmdiasta.ShowDialog();
        }


        #endregion

        #region --- Metodi del program ---

        /// <summary>
        /// Called by the event whenever it needs the previous month's taxable base; the handler is
        /// attached in NuovoEvento.
        /// </summary>
        public void EventoCorrente_VerificaImponibileMesePrecedente(object sender, EventArgs e)
        {
            ImponibileMalattiaMesePrecedente();

        }

        #endregion
    }
}

namespace CalcoloCedolini.VVModel
{
    using System;
    using System.Collections.Generic;
    using System.Data;
    using System.Linq;
    using System.Windows;
    using System.Collections.ObjectModel;
    using System.ComponentModel;
    using Libreria;
    using CalcoloCedolini.Model;
    using CalcoloCedolini.DataAccess;
    public partial class CalcoloCedoliniVVM: INotifyPropertyChanged
    {
        /// <summary>
        /// Validates the current event's dates and returns the range to compute; on false the out
        /// values are MinValue and MaxValue and must not be used.
        /// </summary>
        private Boolean ControlloDateEventi(out DateTime datainizio, out DateTime datafine)
        {
            datainizio = DateTime.MinValue;
            datafine = DateTime.MaxValue;

            if (EventoCorrente.DataInizio == null)
            {
                MessageBox.Show("Manca la data di inizio evento",
                    InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return false;
            }
            if (EventoCorrente.DataInizio.Year < 2010)
            {
                MessageBox.Show("Data di inizio incorretta",
                    InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return false;
            }
            if (EventoCorrente.DataFine != null &&
            EventoCorrente.DataFine < EventoCorrente.DataInizio)
            {
                MessageBox.Show("Data fine evento errata",
                    InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return false;
            }

            Boolean Errori = false;

            if (EventoCorrente.DataInizioCalcolo != null)
            {
                if (EventoCorrente.DataInizioCalcolo < EventoCorrente.DataInizio) Errori = true;

                if (EventoCorrente.DataFine != null)
                    if (EventoCorrente.DataInizioCalcolo > EventoCorrente.DataFine) Errori = true;

                if (EventoCorrente.DataFineCalcolo == null) Errori = true;

            }
            if (EventoCorrente.DataFineCalcolo != null)
            {
                if (EventoCorrente.DataFineCalcolo < EventoCorrente.DataInizio) Errori = true;

                if (EventoCorrente.DataFine != null)
                    if (EventoCorrente.DataFineCalcolo > EventoCorrente.DataFine) Errori = true;

                // Both calculation dates must be set together and in order; one without the other
                // is an error.
                if (EventoCorrente.DataInizioCalcolo == null || EventoCorrente.DataFineCalcolo < EventoCorrente.DataInizioCalcolo) Errori = true;
            }
            if (Errori == true)
            {
                MessageBox.Show("Controllare le date di calcolo",
                    InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return false;
            }

            if (EventoCorrente.DataInizioCalcolo != null)
            {
                datainizio = (DateTime)EventoCorrente.DataInizioCalcolo;
                datafine = (DateTime)EventoCorrente.DataFineCalcolo;
            }
            else
            {

                // Without explicit calculation dates the range defaults to the current payroll
                // month, clipped to the event's own dates.
                InfoGlobali.DateMese(MeseCorrente, AnnoCorrente, out datainizio, out datafine);

                if (EventoCorrente.DataInizio > datafine || (EventoCorrente.DataFine != null && EventoCorrente.DataFine < datainizio))
                {
                    MessageBox.Show("L'evento non incide sul mese corrente",
                    InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                    // Before returning false, the event's payslips are updated through the
                    // provider even though no range is produced.
                    provider.AggiornaCedoliniEvento(EventoCorrente);
                    return false;
                }

                if (datainizio < EventoCorrente.DataInizio) datainizio = EventoCorrente.DataInizio;
                if (EventoCorrente.DataFine != null && datafine > EventoCorrente.DataFine) datafine = (DateTime)EventoCorrente.DataFine;
            }
            return true;
        }

        /// <summary>
        /// Same checks as the overload above, but it returns the range split into one period per
        /// calendar month; an empty collection means a check failed and a message was already
        /// shown.
        /// </summary>
        private ObservableCollection<PeriodiEventiCalcoli> ControlloDateEventi()
        {
            ObservableCollection<PeriodiEventiCalcoli> nuoviperiodi = new ObservableCollection<PeriodiEventiCalcoli>();

            DateTime datainizio = DateTime.MinValue;
            DateTime datafine = DateTime.MaxValue;

            if (EventoCorrente.DataInizio == null)
            {
                MessageBox.Show("Manca la data di inizio evento",
                    InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return nuoviperiodi;
            }
            if (EventoCorrente.DataInizio.Year < 2010)
            {
                MessageBox.Show("Data di inizio incorretta",
                    InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return nuoviperiodi;
            }
            if (EventoCorrente.DataFine != null &&
            EventoCorrente.DataFine < EventoCorrente.DataInizio)
            {
                MessageBox.Show("Data fine evento errata",
                    InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return nuoviperiodi;
            }

            // With an offset calendar, missing calculation dates are filled from the calendar
            // month and clipped to the event; if the event lies outside that month the date is set
            // back to null, and the cross checks below then report it. These assignments change
            // EventoCorrente itself, not a copy.
            if (CedolinitipiCorrente.swCalendarioSfasato == true && (EventoCorrente.DataInizioCalcolo == null || EventoCorrente.DataFineCalcolo == null))
            {
                DateTime DataInizioMeseCalenario = DateTime.MinValue;
                DateTime DataFineMeseCalenario = DateTime.MaxValue;

                InfoGlobali.DateMese(MeseCalendario, AnnoCalendario, out DataInizioMeseCalenario, out DataFineMeseCalenario);
                if (EventoCorrente.DataInizioCalcolo == null)
                {
                    EventoCorrente.DataInizioCalcolo = DataInizioMeseCalenario;
                    if (EventoCorrente.DataInizioCalcolo < EventoCorrente.DataInizio)
                        EventoCorrente.DataInizioCalcolo = EventoCorrente.DataInizio;
                    if (EventoCorrente.DataInizioCalcolo > DataFineMeseCalenario)
                        EventoCorrente.DataInizioCalcolo = null;
                }
                if (EventoCorrente.DataFineCalcolo == null)
                {
                    EventoCorrente.DataFineCalcolo = DataFineMeseCalenario;
                    // When DataFine is null the comparison is false, so an open-ended event keeps
                    // the month's last day.
                    if (EventoCorrente.DataFineCalcolo > EventoCorrente.DataFine)
                        EventoCorrente.DataFineCalcolo = EventoCorrente.DataFine;
                    if (EventoCorrente.DataFineCalcolo < DataInizioMeseCalenario)
                        EventoCorrente.DataFineCalcolo = null;
                }
                   
                
            }

            Boolean Errori = false;

            if (EventoCorrente.DataInizioCalcolo != null)
            {
                if (EventoCorrente.DataInizioCalcolo < EventoCorrente.DataInizio) Errori = true;

                if (EventoCorrente.DataFine != null)
                    if (EventoCorrente.DataInizioCalcolo > EventoCorrente.DataFine) Errori = true;

                if (EventoCorrente.DataFineCalcolo == null) Errori = true;

            }
            if (EventoCorrente.DataFineCalcolo != null)
            {
                if (EventoCorrente.DataFineCalcolo < EventoCorrente.DataInizio) Errori = true;

                if (EventoCorrente.DataFine != null)
                    if (EventoCorrente.DataFineCalcolo > EventoCorrente.DataFine) Errori = true;

                if (EventoCorrente.DataInizioCalcolo == null || EventoCorrente.DataFineCalcolo < EventoCorrente.DataInizioCalcolo) Errori = true;
            }
            if (Errori == true)
            {
                MessageBox.Show("Controllare le date di calcolo",
                    InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return nuoviperiodi;
            }

            if (EventoCorrente.DataInizioCalcolo != null)
            {
                datainizio = (DateTime)EventoCorrente.DataInizioCalcolo;
                datafine = (DateTime)EventoCorrente.DataFineCalcolo;
            }
            else
            {

                InfoGlobali.DateMese(MeseCorrente, AnnoCorrente, out datainizio, out datafine);

                if (EventoCorrente.DataInizio > datafine || (EventoCorrente.DataFine != null && EventoCorrente.DataFine < datainizio))
                {
                    MessageBox.Show("L'evento non incide sul mese corrente",
                    InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                    provider.AggiornaCedoliniEvento(EventoCorrente);
                    return nuoviperiodi;
                }

                if (datainizio < EventoCorrente.DataInizio) datainizio = EventoCorrente.DataInizio;
                if (EventoCorrente.DataFine != null && datafine > EventoCorrente.DataFine) datafine = (DateTime)EventoCorrente.DataFine;
            }

            if (datainizio.Month != datafine.Month || datainizio.Year != datafine.Year)
            {
                // Months are encoded as year*100+month so the range compares in calendar order,
                // e.g. March 2024 is 202403 and it sorts after 202312.
                Int32 meseinizio = (datainizio.Year * 100) + datainizio.Month;
                Int32 mesefine = (datafine.Year * 100) + datafine.Month;

                for (Int32 mese = meseinizio; mese <= mesefine; mese++)
                {

                    DateTime datainizioperiodo = new DateTime(mese / 100, mese % 100, 1);
                    // The first day of the next month minus one day gives the month's last day,
                    // including 28 or 29 days in February.
                    DateTime datafineperiodo = datainizioperiodo.AddMonths(1).AddDays(-1);

                    // Each monthly period is the full calendar month clipped to the event's span,
                    // so only the first and last periods can be partial months.
                    if (datainizioperiodo < datainizio) datainizioperiodo = datainizio;
                    if (datafineperiodo > datafine) datafineperiodo = datafine;

                    nuoviperiodi.Add(new PeriodiEventiCalcoli()
                    {
                        DataInizio = datainizioperiodo,
                        DataFine = datafineperiodo,
                    });

                    // The loop steps yyyymm as an integer, so after December it jumps to
                    // (year+1)*100, and the mese++ then lands on January of the next year; without
                    // this the loop would try months 13 to 99 and DateTime would throw. Example:
                    // 202312 becomes 202400, then 202401.
                    if (mese % 100 == 12) mese = ((mese / 100) + 1) * 100;

                }
            }
            else
            {
                nuoviperiodi.Add(new PeriodiEventiCalcoli()
                {
                    DataInizio = datainizio,
                    DataFine = datafine,
                });
            }
            return nuoviperiodi;
        }

        /// <summary>
        /// listaperiodi is passed by ref because it is rebuilt when sorted; callers must use the
        /// returned list.
        /// </summary>
        private void AggiungiIntegrazione(String tipo, ref List<PeriodoEvento> listaperiodi)
        {
            if (DipendenteCorrente.Contratto.ProfiloIntegrazione != null)
            {
                // Seniority counts the years since hiring, plus one once the hiring month has been
                // reached in the current year. Example: hired in June 2019, payroll in June 2024
                // gives 6, May 2024 gives 5.
                Int32 anzianita = AnnoCorrente - DipendenteCorrente.DataAssunzione.Year;
                if (MeseCorrente >= DipendenteCorrente.DataAssunzione.Month) anzianita += 1;

                Int32 igiorni = 0;

                // Duration in days, counting both ends; it stays 0 for an open-ended event, which
                // turns off the waiting-day rule below.
                if (FunzioniNumeriche.IsNullOrZero(EventoCorrente.DataFine) == false) igiorni = ((DateTime)EventoCorrente.DataFine).Subtract(EventoCorrente.DataInizio).Days + 1;

                Int32 giorniprec = 0;

                // Picks the profile with the smallest seniority threshold that is still at least
                // the employee's seniority, so each threshold works as an upper bound.
                Integrazioniprofili profilo = DipendenteCorrente.Contratto.ProfiloIntegrazione.Profili.Where(x => x.Tipo == tipo
                                                                                                            && x.Anzianita >= anzianita)
                                                                                                            .OrderBy(o => o.Anzianita)
                                                                                                            .FirstOrDefault();
                if (profilo != null)
                {
                    for (Int32 periodo = 1; periodo <= 5; periodo++)
                    {
                        // The profile has five numbered slots read by property name, so the
                        // properties PercentualePeriodoN and GiorniPeriodoN must exist for N from
                        // 1 to 5.
                        decimal percint = Convert.ToDecimal(profilo.GetType().GetProperty("PercentualePeriodo" + periodo.ToString()).GetValue(profilo, null));
                        Int32 giorni = Convert.ToInt16(profilo.GetType().GetProperty("GiorniPeriodo" + periodo.ToString()).GetValue(profilo, null));
                        if (percint != 0)
                        {
                            // A slot with a percentage but no day limit covers every remaining
                            // day, taken here as 999.
                            if (giorni == 0) giorni = 999;

                            // aggiungo periodo di evento del profilo
                            if (listaperiodi.Exists(x => x.FinoA == giorni) == false)
                            {
                                // The new boundary copies the first existing period that ends
                                // later, so it keeps that period's other settings; the list is
                                // then sorted again by FinoA.
                                PeriodoEvento precedente = listaperiodi.FirstOrDefault(x => x.FinoA > giorni);
                                PeriodoEvento add = new PeriodoEvento();
                                if (precedente != null) add = precedente.Clone() as PeriodoEvento;
                                add.FinoA = giorni;
                                listaperiodi.Add(add);
                                listaperiodi = new List<PeriodoEvento>(listaperiodi.OrderBy(o => o.FinoA));
                            }

                            // The percentage covers the periods ending after the previous slot's
                            // limit up to this slot's limit.
                            foreach (PeriodoEvento periodoint in listaperiodi.Where(x => x.FinoA > giorniprec && x.FinoA <= giorni))
                            {
                                // Periods whose body percentage is 30 keep their employer
                                // percentage.
                                if (periodoint.PercentualeEnte != 30)
                                    periodoint.PercentualeAzienda = percint;
                            }
                            // Waiting days: a closed event shorter than GiorniLimiteCarenza gets
                            // no employer top-up on the first period.
                            if (periodo == 1 && FunzioniNumeriche.IsNullOrZero(profilo.GiorniLimiteCarenza) == false && igiorni != 0 && igiorni < profilo.GiorniLimiteCarenza)
                            {
                                PeriodoEvento primoperiodo = listaperiodi.FirstOrDefault();
                                primoperiodo.PercentualeAzienda = 0;
                            }
                        }
                        // Updated even for empty slots, so a later slot starts after this slot's
                        // day limit.
                        giorniprec = giorni;
                    }
                }
                else
                {
                    MessageBox.Show("Attenzione manca il profilo di integrazione per questo tipo di evento.",
                        InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
                }
            }
        }

    }
}

namespace CalcoloCedolini.VVModel
{
    using CalcoloCedolini.Model;
    using CalcoloCedolini.DataAccess;
    using Libreria;
    using System;
    using System.ComponentModel;
    using System.Linq;
    public partial class CalcoloCedoliniVVM : INotifyPropertyChanged
    {
        /// <summary>
        /// Works out the employer top-up for one absence period and, for construction workers, the
        /// fund's surcharge and deduction. Results are written onto periodoeventicalcoli; tipo is
        /// the event type, "M" or "I".
        /// </summary>
        private void CalcoloIntegrazione(string tipo, Cedolinieventicalcoli periodoeventicalcoli, PeriodoEvento pec, LibreriaPaghe.CalcolaMinimi.Model.Minimi minimievento, decimal coefficientemensilizzazionegiornievento)
        {
            int integrazionebase = 1;
            Casseedili casseedili = new Casseedili();
            if (DipendenteCorrente.EnteEdile != null && DipendenteCorrente.EnteEdile.CassaEdile != null)
                casseedili = DipendenteCorrente.EnteEdile.CassaEdile;
            // When the employee's fund is loaded, these defaults are written onto that same
            // object, so missing percentages stay filled in for later reads. Otherwise they go
            // onto a local empty instance.
            if (casseedili.MaggiorazioneEdile == null) casseedili.MaggiorazioneEdile = 18.50M;
            if (casseedili.AccantonamentoEdile == null) casseedili.AccantonamentoEdile = 14.20M;
            if (casseedili.MaggiorazioneEdile490 == null) casseedili.MaggiorazioneEdile490 = 7.40M;
            if (casseedili.AccantonamentoEdile490 == null) casseedili.AccantonamentoEdile490 = 5.70M;
            if (casseedili.MaggiorazioneEdile91 == null) casseedili.MaggiorazioneEdile91 = 4.60M;
            if (casseedili.AccantonamentoEdile91 == null) casseedili.AccantonamentoEdile91 = 3.60M;
            decimal retribuzionefit = 0;
            decimal integrazionefit = 0;
            // Inizio Integrazione malattia azienda
            if (pec.PercentualeAzienda != 0 && periodoeventicalcoli.AssenzaLavoro != 0)
            {
                // Hourly employees ("O") use the hourly rate, everyone else the daily one. Any
                // extra top-up amount is spread with the contract's matching divisor and rounded
                // to cents before it is added.
                decimal retribuzioneint = 0;
                if (DipendenteCorrente.Rapportolavorovarianti.TipoRetribuzione == "O")
                {
                    retribuzioneint = minimievento.RetribuzioneOraria;
                    if (!DipendenteCorrente.Rapportolavorovarianti.AumentoIntegrazione.IsNullOrZero())
                    {
                        retribuzioneint += FunzioniNumeriche.Arrotonda((DipendenteCorrente.Rapportolavorovarianti.AumentoIntegrazione ?? 0) / (decimal)DipendenteCorrente.Contratto.DivisoreOrario, 2);
                    }
                    integrazionefit = Math.Round(retribuzioneint * pec.PercentualeAzienda / 100, 2);
                }
                else
                {
                    retribuzioneint = minimievento.RetribuzioneGiornaliera;
                    if (!DipendenteCorrente.Rapportolavorovarianti.AumentoIntegrazione.IsNullOrZero())
                    {
                        retribuzioneint += FunzioniNumeriche.Arrotonda((DipendenteCorrente.Rapportolavorovarianti.AumentoIntegrazione ?? 0) / (decimal)DipendenteCorrente.Contratto.DivisoreGiornaliero, 2);
                    }
                    integrazionefit = Math.Round(retribuzioneint * pec.PercentualeAzienda / 100, 2);
                    // For monthly employees the daily top-up is scaled by the coefficient passed
                    // in for this event's days. Rounding comes after scaling, so only one cent is
                    // lost.
                    if (DipendenteCorrente.Rapportolavorovarianti.TipoRetribuzione == "M")
                        integrazionefit = Math.Round(integrazionefit * coefficientemensilizzazionegiornievento, 2);
                }

                // The coefficient grosses up the statutory benefit by the employee contribution
                // rate. Example: CtrLavoratore 10 gives 100 / 90 ≈ 1.1111, so a benefit of 90.00
                // becomes 100.00.
                decimal coefficientemoltiplicazione = 1;
                if (DipendenteCorrente.Qualifica.Contributi.CtrLavoratore != null)
                {
                    coefficientemoltiplicazione = 100 / (100 - DipendenteCorrente.Qualifica.Contributi.CtrLavoratore ?? 0);
                }

                // With no benefit amount, nothing is subtracted. The top-up is then the full
                // employer share.
                if (periodoeventicalcoli.ImportoIndennita != null)
                {
                    retribuzionefit = Math.Round((periodoeventicalcoli.ImportoIndennita ?? 0) * coefficientemoltiplicazione, 2);
                }
                else
                    retribuzionefit = 0;

                // Under profile "L" the stored amount is a total: daily top-up × absence days −
                // grossed-up benefit, with a multiplier of 1. Example: 50.00 × 3 − 110.00 = 40.00.
                // Other profiles store the daily amount and use the absence days as the
                // multiplier.
                if (DipendenteCorrente.Contratto.ProfiloIntegrazione.Tipo == "L")
                {
                    periodoeventicalcoli.ImportoIntegrazione = Math.Round(integrazionefit * (decimal)periodoeventicalcoli.AssenzaLavoro - retribuzionefit, 2);
                    periodoeventicalcoli.MoltiplicatoreIntegrazione = integrazionebase;
                }
                else
                {
                    periodoeventicalcoli.ImportoIntegrazione = integrazionefit;
                    periodoeventicalcoli.MoltiplicatoreIntegrazione = periodoeventicalcoli.AssenzaLavoro;
                }
            }
            // Fine Integrazione malattia azienda
            // EDILIZIA MALATTIA
            if (DipendenteCorrente.Contratto.swEdilizia && DipendenteCorrente.Qualifica.TipoMalattia == "O" && DipendenteCorrente.EnteEdile != null &&
                periodoeventicalcoli.AssenzaLavoro != 0 && DipendenteCorrente.EnteEdile.CassaEdile.IdProvincia != 39)
            {
                // DataFine must have a value here. The cast throws if it is null.
                DateTime datafinepeem = (DateTime)periodoeventicalcoli.DataFine;
                // Days from the start of the event to the end of this period. For injuries this
                // picks the band: under 4, under 91, or 91 and over.
                int giornipartenzapec = (datafinepeem - EventoCorrente.DataInizio).Days;
                switch (tipo)
                {
                    // Sickness with sub-type "M" gets no fund surcharge here. Any values set
                    // earlier are kept.
                    case "M":
                        if (EventoCorrente.SottoTipo != "M")
                        {
                            // Surcharge and deduction are percentages of the hourly rate, rounded
                            // to cents. The absence days are the multiplier.
                            periodoeventicalcoli.ImportoIntegrazione = Math.Round(minimievento.RetribuzioneOraria * (decimal)(casseedili.MaggiorazioneEdile ?? 0) / 100, 2);
                            periodoeventicalcoli.MoltiplicatoreIntegrazione = periodoeventicalcoli.AssenzaLavoro;
                            if (!(casseedili.swEsclusioneAccantMalattia ?? false))
                            {
                                periodoeventicalcoli.ImportoTrattenuto = Math.Round(minimievento.RetribuzioneOraria * (decimal)(casseedili.AccantonamentoEdile ?? 0) / 100, 2);
                            }
                            // If the deduction is excluded and the province is 99, the surcharge
                            // is cleared too. Null here means "no line", which is different from
                            // zero.
                            if ((casseedili.swEsclusioneAccantMalattia ?? false) && casseedili.IdProvincia == 99)
                            {
                                periodoeventicalcoli.ImportoIntegrazione = null;
                                periodoeventicalcoli.MoltiplicatoreIntegrazione = null;
                            }
                            // Same clearing as above, but only for province 1 under licence "759".
                            // This check is done for sickness only.
                            if ((casseedili.swEsclusioneAccantMalattia ?? false) && casseedili.IdProvincia == 1 && InfoGlobali.LicenzaUso == "759")
                            {
                                periodoeventicalcoli.ImportoIntegrazione = null;
                                periodoeventicalcoli.MoltiplicatoreIntegrazione = null;
                            }
                        }
                        break;
                    case "I":
                        if (giornipartenzapec < 4)
                        {
                            periodoeventicalcoli.ImportoIntegrazione = Math.Round(minimievento.RetribuzioneOraria * (decimal)(casseedili.MaggiorazioneEdile ?? 0) / 100, 2);
                            periodoeventicalcoli.MoltiplicatoreIntegrazione = periodoeventicalcoli.AssenzaLavoro;
                            if (!(casseedili.swEsclusioneAccantMalattia ?? false))
                            {
                                periodoeventicalcoli.ImportoTrattenuto = Math.Round(minimievento.RetribuzioneOraria * (decimal)(casseedili.AccantonamentoEdile ?? 0) / 100, 2);
                            }
                            if ((casseedili.swEsclusioneAccantMalattia ?? false) && casseedili.IdProvincia == 99)
                            {
                                periodoeventicalcoli.ImportoIntegrazione = null;
                                periodoeventicalcoli.MoltiplicatoreIntegrazione = null;
                            }
                        }
                        else if (giornipartenzapec < 91)
                        {
                            periodoeventicalcoli.ImportoIntegrazione = Math.Round(minimievento.RetribuzioneOraria * (decimal)(casseedili.MaggiorazioneEdile490 ?? 0) / 100, 2);
                            periodoeventicalcoli.MoltiplicatoreIntegrazione = periodoeventicalcoli.AssenzaLavoro;
                            if (!(casseedili.swEsclusioneAccantMalattia ?? false))
                            {
                                periodoeventicalcoli.ImportoTrattenuto = Math.Round(minimievento.RetribuzioneOraria * (decimal)(casseedili.AccantonamentoEdile490 ?? 0) / 100, 2);
                            }
                            if ((casseedili.swEsclusioneAccantMalattia ?? false) && casseedili.IdProvincia == 99)
                            {
                                periodoeventicalcoli.ImportoIntegrazione = null;
                                periodoeventicalcoli.MoltiplicatoreIntegrazione = null;
                            }
                        }
                        else
                        {
                            periodoeventicalcoli.ImportoIntegrazione = Math.Round(minimievento.RetribuzioneOraria * (decimal)(casseedili.MaggiorazioneEdile91 ?? 0) / 100, 2);
                            periodoeventicalcoli.MoltiplicatoreIntegrazione = periodoeventicalcoli.AssenzaLavoro;
                            if (!(casseedili.swEsclusioneAccantMalattia ?? false))
                            {
                                periodoeventicalcoli.ImportoTrattenuto = Math.Round(minimievento.RetribuzioneOraria * (decimal)(casseedili.AccantonamentoEdile91 ?? 0) / 100, 2);
                            }
                            if ((casseedili.swEsclusioneAccantMalattia ?? false) && casseedili.IdProvincia == 99)
                            {
                                periodoeventicalcoli.ImportoIntegrazione = null;
                                periodoeventicalcoli.MoltiplicatoreIntegrazione = null;
                            }
                        }
                        break;
                }
            }
            // A negative total is floored to 0 for injuries, unless injury pay is being advanced.
            // Sickness totals may stay negative.
            if (!(AttivitaCorrente.swAnticipoInfortunio ?? false))
                if (tipo == "I" && periodoeventicalcoli.ImportoIntegrazione < 0)
                    periodoeventicalcoli.ImportoIntegrazione = 0;
            return;
        }

        /// <summary>
        /// Counts paid days per coefficient band for construction sickness or injury. It then
        /// prices each band into CalcoloEdilizia. Days from the start of the event up to datainizio
        /// only count towards the waiting period.
        /// </summary>
        private void CalcoloEventoEdilizia(DateTime datainizio, DateTime datafine)
        {
            decimal importogiornalierocoeff2 = 0;
            decimal integrazionegiornalierocoeff2 = 0;
            decimal importogiornaliero0 = 0;
            decimal integrazionegiornaliero0 = 0;
            // Reset first, so employees with TipoMalattia other than "O" end up with no
            // construction data at all.
            EventoCorrente.CalcoloEdilizia = null;
            if (DipendenteCorrente.Qualifica.TipoMalattia != "O")
                return;
            EventoCorrente.CalcoloEdilizia = new Cedolinieventiedilizia();
            EventoCorrente.CalcoloEdilizia.GiorniIndennizzati1 = 0;
            EventoCorrente.CalcoloEdilizia.GiorniIndennizzati2 = 0;
            EventoCorrente.CalcoloEdilizia.GiorniIndennizzati3 = 0;
            EventoCorrente.CalcoloEdilizia.GiorniNonIndennizzati = 0;
            provider.CaricaTrimestreEdilizia(DipendenteCorrente, EventoCorrente);
            bool contafestivi = false;
            int giornicarenza = 0;
            DateTime datacorrente = EventoCorrente.DataInizio;
            // The day counter starts at 1 on the first day of the event. For sub-types "P" and "R"
            // it goes on from GiorniPrecedenti, so bands follow the whole chain of events.
            int giornaliero = EventoCorrente.DataInizio.Subtract(EventoCorrente.DataInizio).Days + 1;
            if (EventoCorrente.GiorniPrecedenti != null && (EventoCorrente.SottoTipo == "P" || EventoCorrente.SottoTipo == "R")) giornaliero = giornaliero + (int)(EventoCorrente.GiorniPrecedenti ?? 0);
            int mese = EventoCorrente.DataInizio.Month;
            int indicegiorno = 0;
            while (datacorrente <= datafine)
            {
                bool escludigiorno = false;
                // Once the loop reaches datainizio, this stays true for the rest of the loop.
                // Earlier days only add to giornicarenza, and only while in band 1.
                if (datacorrente >= datainizio && datacorrente <= datafine) contafestivi = true;
                if (EventoCorrente.Tipo == "M")
                {
                    // Sickness bands by day number: 1–3 → 1, 4–20 → 3, 21–180 → 4, 181 and over →
                    // 5. Band 2 is never filled directly; it is set only by the adjustments below.
                    if (giornaliero < 4) indicegiorno = 1;
                    else if (giornaliero < 21) indicegiorno = 3;
                    else if (giornaliero < 181) indicegiorno = 4;
                    else indicegiorno = 5;
                    // Sundays and public holidays, including the patron saint's day, count as
                    // unpaid for sickness only. Injury counts every calendar day.
                    if (LibreriaPaghe.Varie.GiornoFestivo(datacorrente, AttivitaCorrente.GiornoPatrono) || datacorrente.DayOfWeek == DayOfWeek.Sunday) escludigiorno = true;
                    if (contafestivi)
                    {
                        if (escludigiorno)
                            EventoCorrente.CalcoloEdilizia.GiorniNonIndennizzati += 1;
                        else
                        {
                            AggiornaGiorniEdilizia(indicegiorno);
                        }
                    }
                    else
                    {
                        if (indicegiorno == 1) giornicarenza++;
                    }
                }
                else
                {
                    if (giornaliero < 4) indicegiorno = 1;
                    else if (giornaliero < 91) indicegiorno = 2;
                    else indicegiorno = 3;
                    if (contafestivi)
                    {
                        AggiornaGiorniEdilizia(indicegiorno);
                    }
                    else
                    {
                        if (indicegiorno == 1) giornicarenza++;

                    }
                }
                datacorrente = datacorrente.AddDays(1);
                // The counter only moves forward while days remain. At the end it equals the
                // number of the last day, not last + 1.
                if (datacorrente <= datafine) giornaliero++;
            }
            // Sickness waiting-period rules: up to limite1 (6) days, band-1 days move to band 0.
            // From limite3 days on (12, or the fund's GiorniMinimiCarenza), they move to band 2.
            if (EventoCorrente.Tipo == "M")
            {
                int limite1 = 6;
                int limite3 = 12;
                if (DipendenteCorrente.EnteEdile != null && DipendenteCorrente.EnteEdile.CassaEdile != null && DipendenteCorrente.EnteEdile.CassaEdile.GiorniMinimiCarenza != null)
                {
                    limite3 = (int)DipendenteCorrente.EnteEdile.CassaEdile.GiorniMinimiCarenza;
                }
                if (giornaliero >= limite3)
                {
                    EventoCorrente.CalcoloEdilizia.GiorniCoefficiente2 = EventoCorrente.CalcoloEdilizia.GiorniCoefficiente1;
                    EventoCorrente.CalcoloEdilizia.GiorniCoefficiente1 = null;
                }
                if (giornaliero > limite1)
                {
                    int giornidlimite2 = 0;
                    // Waiting days from an earlier part of the same event are added back, but only
                    // when this part starts before limite3.
                    if (datainizio > EventoCorrente.DataInizio)
                        giornidlimite2 = datainizio.Subtract(EventoCorrente.DataInizio).Days;
                    if (giornidlimite2 > 0 && giornidlimite2 < limite3)
                    {
                        if (giornaliero > limite3)
                        {
                            if (EventoCorrente.CalcoloEdilizia.GiorniCoefficiente2 == null)
                                EventoCorrente.CalcoloEdilizia.GiorniCoefficiente2 = 0;
                            EventoCorrente.CalcoloEdilizia.GiorniCoefficiente2 =
                                Libreria.FunzioniNumeriche.AggiungiValore( EventoCorrente.CalcoloEdilizia.GiorniCoefficiente2,giornicarenza);
                            // Band-2 days are paid here only as the difference between the band-2
                            // and band-1 daily rates. This happens only when more than limite1
                            // days came before this part.
                            if (giornidlimite2 > limite1)
                            {
                                decimal datacoeff2;
                                decimal integrazionecoeff2;
                                decimal datacoeff1;
                                decimal integrazionecoeff1;
                                ImportoEdilizia("M", 2, out datacoeff2, out integrazionecoeff2);
                                ImportoEdilizia("M", 1, out datacoeff1, out integrazionecoeff1);
                                EventoCorrente.CalcoloEdilizia.ImportoCoefficiente2 = Math.Round((datacoeff2 - datacoeff1) * (EventoCorrente.CalcoloEdilizia.GiorniCoefficiente2 ?? 0), 2);
                                EventoCorrente.CalcoloEdilizia.IntegrazioneCoefficiente2 = Math.Round((integrazionecoeff2 - integrazionecoeff1) * (EventoCorrente.CalcoloEdilizia.GiorniCoefficiente2 ?? 0), 2);
                            }
                        }
                        else if (giornidlimite2 <= limite1)
                            EventoCorrente.CalcoloEdilizia.GiorniCoefficiente1 = Libreria.FunzioniNumeriche.AggiungiValore(EventoCorrente.CalcoloEdilizia.GiorniCoefficiente1, giornicarenza);
                    }
                }
                else
                {
                    EventoCorrente.CalcoloEdilizia.GiorniCoefficiente0 = EventoCorrente.CalcoloEdilizia.GiorniCoefficiente1;
                    EventoCorrente.CalcoloEdilizia.GiorniCoefficiente1 = null;
                }
            }
            // Band 0 has a zero percentage, so only the top-up for rest days is valued.
            if (EventoCorrente.CalcoloEdilizia.GiorniCoefficiente0 != null)
            {
                ImportoEdilizia(EventoCorrente.Tipo, 0, out importogiornaliero0, out integrazionegiornaliero0);
                EventoCorrente.CalcoloEdilizia.IntegrazioneCoefficiente0 = Math.Round((EventoCorrente.CalcoloEdilizia.GiorniCoefficiente0 ?? 0) * integrazionegiornaliero0, 2);
            }
            Cedolinieventiedilizia ced = EventoCorrente.CalcoloEdilizia;
            int indice = 0;
            // Bands 1–5 are read by property name. Renaming any GiorniCoefficienteN,
            // IntegrazioneCoefficienteN or ImportoCoefficienteN property breaks this loop at run
            // time.
            for (int i = 1; i <= 5; i++)
            {
                int? giorni = (int?)ced.GetType().GetProperty("GiorniCoefficiente" + i.ToString("0")).GetValue(ced, null);
                decimal? integraz = (decimal?)ced.GetType().GetProperty("IntegrazioneCoefficiente" + i.ToString("0")).GetValue(ced, null);
                if (giorni != null)
                {
                    // Band 5 takes away the paid days already booked on periods starting 180 or
                    // more days into the event, so they are not paid twice.
                    if (i == 5)
                    {
                        foreach (Cedolinieventicalcoli ccal in EventoCorrente.ListaCalcoli)
                        {
                            if (((DateTime)ccal.DataInizio).Subtract(EventoCorrente.DataInizio).Days >= 180)
                                if (ccal.GiorniIndennizzati != null)
                                    giorni -= ccal.GiorniIndennizzati;
                        }
                        ced.GetType().GetProperty("GiorniCoefficiente" + i.ToString("0")).SetValue(ced, giorni, null);
                    }
                    if (giorni != 0)
                    {
                        ImportoEdilizia(EventoCorrente.Tipo, i, out importogiornalierocoeff2, out integrazionegiornalierocoeff2);
                        // A band whose daily top-up comes out as zero is dropped (set to null),
                        // not stored with zero days.
                        if (integrazionegiornalierocoeff2 != 0)
                        {
                            indice++;
                            // Bands 1 and 2 keep an amount already set by the difference step
                            // above. Bands 3 and over are always priced again.
                            if (i > 2 || !integraz.HasValue)
                            {
                                ced.GetType().GetProperty("ImportoCoefficiente" + i.ToString("0")).SetValue(ced, Math.Round((decimal)giorni * importogiornalierocoeff2, 2), null);
                                ced.GetType().GetProperty("IntegrazioneCoefficiente" + i.ToString("0")).SetValue(ced, Math.Round((decimal)giorni * integrazionegiornalierocoeff2, 2), null);
                            }
                            // Bands with a value are packed into
                            // GiorniIndennizzati/ImportoGiornaliero slots 1, 2, 3… in band order.
                            // The slot number need not match the band number.
                            ced.GetType().GetProperty("GiorniIndennizzati" + indice.ToString("0")).SetValue(ced, giorni, null);
                            ced.GetType().GetProperty("ImportoGiornaliero" + indice.ToString("0")).SetValue(ced, importogiornalierocoeff2, null);
                        }
                        else
                        {
                            ced.GetType().GetProperty("GiorniCoefficiente" + i.ToString("0")).SetValue(ced, null, null);
                        }
                    }
                }
            }

        }

        /// <summary>
        /// Adds one day to band "limite". A null count is treated as 0.
        /// </summary>
        private void AggiornaGiorniEdilizia(int limite)
        {
            string campo = "GiorniCoefficiente" + limite.ToString("0");
            int? giorni = (int?)EventoCorrente.CalcoloEdilizia.GetType().GetProperty(campo).GetValue(EventoCorrente.CalcoloEdilizia, null);
            if (giorni == null) giorni = 0;
            giorni += 1;
            EventoCorrente.CalcoloEdilizia.GetType().GetProperty(campo).SetValue(EventoCorrente.CalcoloEdilizia, giorni, null);
        }

        /// <summary>
        /// Returns the daily amount (valore1) and the daily amount plus rest-day top-up (valore2)
        /// for a band. Both are zero for any band not listed.
        /// </summary>
        private void ImportoEdilizia(string tipovalori, int tipovalore, out decimal valore1, out decimal valore2)
        {
            int integrazionebase = 1;
            Casseedili casseedili = new Casseedili();
            if (DipendenteCorrente.EnteEdile != null && DipendenteCorrente.EnteEdile.CassaEdile != null)
                casseedili = DipendenteCorrente.EnteEdile.CassaEdile;

            valore1 = 0;
            valore2 = 0;
            decimal totaleelementiretributivi = 0;
            // Pay elements 0, 1, 3 and 4 are summed when present. Element 2 is added only if the
            // fund sets swEdrInclusoPol.
            if (!DipendenteCorrente.Minimi.ElementiRetributivi[0].Valore.IsNullOrZero())
                totaleelementiretributivi = DipendenteCorrente.Minimi.ElementiRetributivi[0].Valore;
            if (DipendenteCorrente.Minimi.ElementiRetributivi.Count() > 1)
                totaleelementiretributivi += DipendenteCorrente.Minimi.ElementiRetributivi[1].Valore;
            if (DipendenteCorrente.Minimi.ElementiRetributivi.Count() > 3)
                totaleelementiretributivi += DipendenteCorrente.Minimi.ElementiRetributivi[3].Valore;
            if (DipendenteCorrente.Minimi.ElementiRetributivi.Count() > 4)
                totaleelementiretributivi += DipendenteCorrente.Minimi.ElementiRetributivi[4].Valore;
            if (casseedili.swEdrInclusoPol ?? false)
                totaleelementiretributivi += DipendenteCorrente.Minimi.ElementiRetributivi[2].Valore;

            decimal totalemaggiorazioni = 0;
            decimal totalemoltiplicazione = 0;
            decimal integrazionestagionale1 = 0.5M;
            decimal percentualestagione = 0;
            // The band-1 sickness share defaults to 0.5. The fund's CoefficienteCarenza replaces
            // it only when it is greater than 0 and less than 1.
            if (casseedili != null && casseedili.CoefficienteCarenza != null && casseedili.CoefficienteCarenza != 0 && casseedili.CoefficienteCarenza < integrazionebase)
                integrazionestagionale1 = (decimal)casseedili.CoefficienteCarenza;
            switch (tipovalori)
            {
                case "M":
                    if (!(casseedili.swEsclusioneIntegrazioneRiposi ?? false)) totalemaggiorazioni = 0.0495M;
                    // The sickness base is elements × 6 or × 6.66, depending on
                    // swMoltiplicatore40x6.
                    if ((casseedili.swMoltiplicatore40x6 ?? false)) totalemoltiplicazione = 6;
                    else totalemoltiplicazione = 6.66M;
                    {
                        switch (tipovalore)
                        {
                            case 0:
                                percentualestagione = 0;
                                break;
                            case 1:
                                percentualestagione = integrazionestagionale1;
                                if (casseedili.IdProvincia == 99)
                                    percentualestagione = 1;
                                break;
                            case 2:
                                percentualestagione = 1;
                                break;
                            case 3:
                                percentualestagione = 0.33M;
                                if (casseedili.IdProvincia == 99)
                                    percentualestagione = 0.3932M;
                                break;
                            case 4:
                                percentualestagione = 0.107M;
                                if (casseedili.IdProvincia == 99)
                                    percentualestagione = 0.1926M;
                                break;
                            case 5:
                                percentualestagione = 0.5M;
                                break;
                        }
                        // Example with elements 10.00, multiplier 6.66 and band 3 (0.33): valore1
                        // = 21.98. With the 0.0495 rest-day share, valore2 = 10 × 6.66 × 0.3795 =
                        // 25.27.
                        valore1 = Math.Round(totaleelementiretributivi * totalemoltiplicazione * percentualestagione, 2);
                        valore2 = Math.Round(totaleelementiretributivi * totalemoltiplicazione * (percentualestagione + totalemaggiorazioni), 2);
                    }
                    break;
                case "I":
                    switch (tipovalore)
                    {
                        case 1:
                        case 2:
                            // For injury band 1 in province 65, only the top-up is paid: elements
                            // × 6.66 × 0.4. For example, 10.00 gives 26.64.
                            if (casseedili.IdProvincia == 65 && tipovalore == 1)
                            {
                                valore1 = 0;
                                valore2 = Math.Round(totaleelementiretributivi * (decimal)6.66 * (decimal)0.4, 2);
                            }
                            else
                            {
                                if (!(casseedili.swEsclusioneIntegrazioneRiposi ?? false)) totalemaggiorazioni = 0.0198M;
                                totalemoltiplicazione = (decimal)5.71;
                                percentualestagione = (decimal)0.234;
                                valore1 = Math.Round(totaleelementiretributivi * totalemoltiplicazione * percentualestagione, 2);
                                valore2 = Math.Round(totaleelementiretributivi * totalemoltiplicazione * (percentualestagione + totalemaggiorazioni), 2);
                            }
                            break;
                        case 3:
                            if (!(casseedili.swEsclusioneIntegrazioneRiposi ?? false)) totalemaggiorazioni = 0.0124M;
                            totalemoltiplicazione = (decimal)5.71;
                            percentualestagione = (decimal)0.045;
                            valore1 = Math.Round(totaleelementiretributivi * totalemoltiplicazione * percentualestagione, 2);
                            valore2 = Math.Round(totaleelementiretributivi * totalemoltiplicazione * (percentualestagione + totalemaggiorazioni), 2);
                            break;
                    }
                    break;

            }
        }
    }
}

namespace CalcoloCedolini.VVModel
{
    using CalcoloCedolini.Model;
    using Libreria;
    using System;
    using System.ComponentModel;
    using System.Linq;
    public partial class CalcoloCedoliniVVM : INotifyPropertyChanged
    {

        internal void AggiungiVocecorpo()
        {
            // Closes any fields left open from the previous entry before the new one starts.
            if (DescrizioneVocecorpoModificabile)
            {
                DisabilitaCampiVocecorpo();
            }
            NuovaVocecorpo = true;
            VocecorpoCorrente = new()
            {
                Voce = null,
                Tipo = "M",
            };
            CodiceVocecorpoModificabile = true;
            UCccva.cmbVoce.Focus();
            UCccva.txtFocus.IsEnabled = true;
        }

        internal void MettiFocusVocecorpo()
        {
            if (VocecorpoCorrente.Voce == null)
            {
                DisabilitaCampiVocecorpo();
                return;
            }

            if (DatoBaseVocecorpoModificabile)
            {
                UCccva.txtDatoBase.Focus();
                return;
            }

            if (MoltiplicatoreVocecorpoModificabile)
            {
                UCccva.txtMoltiplicatore.Focus();
                return;
            }

            AggiornaVocicorpo();
        }

        internal void DopoCodiceVocecorpo(Vocipaga voce)
        {
            VocecorpoCorrente.IdVoce = voce.Id;
            AbilitaCampiVocecorpo(voce);
        }

        internal void ModificaVocecorpo(Cedolinicorpo cedolinicorpo)
        {
            if (cedolinicorpo == null)
                return;

            NuovaVocecorpo = false;
            // Editing works on a clone, so the entry in the list stays unchanged until the edit is
            // saved.
            VocecorpoCorrente = cedolinicorpo.Clone() as Cedolinicorpo;

            if (VocecorpoCorrente.IdVoce == null)
            {
                AbilitaCampiVocecorpo(null);
            }
            else
            {
                // If the item is no longer in the contract's list, FirstOrDefault returns null and
                // the multiplier check below throws.
                var vocecontratto = DipendenteCorrente.Contratto.ListaVocipaga.FirstOrDefault(x => x.Id == VocecorpoCorrente.IdVoce);
                AbilitaCampiVocecorpo(vocecontratto);

                // Only contract items with a nonzero multiplier type touch the leave and permit
                // counters; for the others, opening the entry for edit only sets the editable
                // fields.
                if (!vocecontratto.TipoMoltiplicatore.IsNullOrZero())
                {
                    // Hours per day defaults to 1, so a day and an hour count the same when weekly
                    // hours are zero or the schedule type matches none of the cases below.
                    Decimal dOreGiorno = 1, dDatoCalcolo;
                    if (DipendenteCorrente.OreSettimanaliEffettive != 0)
                    {
                        if (DipendenteCorrente.Rapportolavorovarianti.TipoOrarioSettimanale == "5")
                            dOreGiorno = Math.Round(DipendenteCorrente.OreSettimanaliEffettive / 5, 2);
                        if (DipendenteCorrente.Rapportolavorovarianti.TipoOrarioSettimanale == "6")
                            dOreGiorno = Math.Round(DipendenteCorrente.OreSettimanaliEffettive / 6, 2);
                        if (DipendenteCorrente.Rapportolavorovarianti.TipoOrarioSettimanale == "A")
                        {
                            // For a custom schedule, the days worked are the weekdays with nonzero
                            // hours; if there are none, hours per day stays at 1.
                            int iGiorni = 0;
                            if (!DipendenteCorrente.Rapportolavorovarianti.OreDomenica.IsNullOrZero())
                                iGiorni++;
                            if (!DipendenteCorrente.Rapportolavorovarianti.OreLunedi.IsNullOrZero())
                                iGiorni++;
                            if (!DipendenteCorrente.Rapportolavorovarianti.OreMartedi.IsNullOrZero())
                                iGiorni++;
                            if (!DipendenteCorrente.Rapportolavorovarianti.OreMercoledi.IsNullOrZero())
                                iGiorni++;
                            if (!DipendenteCorrente.Rapportolavorovarianti.OreGiovedi.IsNullOrZero())
                                iGiorni++;
                            if (!DipendenteCorrente.Rapportolavorovarianti.OreVenerdi.IsNullOrZero())
                                iGiorni++;
                            if (!DipendenteCorrente.Rapportolavorovarianti.OreSabato.IsNullOrZero())
                                iGiorni++;
                            if (iGiorni != 0)
                                dOreGiorno = Math.Round(DipendenteCorrente.OreSettimanaliEffettive / iGiorni, 2);
                        }
                    }
                    switch (vocecontratto.TipoMoltiplicatore)
                    {
                        case 1:
                        case 4: // I ratei e gli arretrati non influiscono sulle ore/fest/perm
                            break;
                        case 2:
                        case 5:
                            {
                                // The multiplier comes from the entry passed in, not from the
                                // clone, so it holds the value before editing. This throws if the
                                // multiplier is null.
                                dDatoCalcolo = cedolinicorpo.Moltiplicatore.Value;
                                // The counter is kept in the unit set by the leave accrual type.
                                // When leave accrues in days, an hourly item is converted by
                                // multiplying by the hours per day; otherwise a daily item is
                                // divided by them. For example, with 8 hours per day, 2 days
                                // become 16 hours and 16 hours become 2 days.
                                if (DipendenteCorrente.RapportoLavoro.TipoMaturazioneFerie == "G"
                                    && vocecontratto.Tipo == "H")
                                    dDatoCalcolo = Math.Round(dDatoCalcolo * dOreGiorno, 2);
                                if (DipendenteCorrente.RapportoLavoro.TipoMaturazioneFerie != "G"
                                    && vocecontratto.Tipo == "G")
                                    dDatoCalcolo = Math.Round(dDatoCalcolo / dOreGiorno, 2);

                                // Buffer[87] is the remaining-leave counter. This step applies the
                                // reverse of the item's effect: it subtracts for type "T" and adds
                                // otherwise. Each time an entry is opened, the counter moves
                                // again.
                                if (vocecontratto.TipoCompetenza == "T")
                                    DipendenteCorrente.Buffer[87] -= dDatoCalcolo;
                                else
                                    DipendenteCorrente.Buffer[87] += dDatoCalcolo;
                            }
                            break;
                        case 3:
                        case 6:
                            {
                                // This mirrors the leave case, but uses the permit accrual type
                                // and Buffer[88], the remaining-permit counter.
                                dDatoCalcolo = cedolinicorpo.Moltiplicatore.Value;
                                if (DipendenteCorrente.RapportoLavoro.TipoMaturazionePermessi == "G"
                                    && vocecontratto.Tipo == "H")
                                    dDatoCalcolo = Math.Round(dDatoCalcolo * dOreGiorno, 2);
                                if (DipendenteCorrente.RapportoLavoro.TipoMaturazionePermessi != "G"
                                    && vocecontratto.Tipo == "G")
                                    dDatoCalcolo = Math.Round(dDatoCalcolo / dOreGiorno, 2);

                                if (vocecontratto.TipoCompetenza == "T")
                                    DipendenteCorrente.Buffer[88] -= dDatoCalcolo;
                                else
                                    DipendenteCorrente.Buffer[88] += dDatoCalcolo;
                            }
                            break;
                    }
                }
            }
        }

    }
}

namespace CalcoloCedolini.VVModel
{
    using CalcoloCedolini.Model;
    using Libreria;
    using LibreriaPaghe;
    using System;
    using System.Linq;
    using System.ComponentModel;
    using LibreriaPaghe.Model;
    using Microsoft.Win32;
    using Controlli;
    using System.Windows;
    using Presenze.VVModel;
    using Presenze;
    using System.Windows.Interop;
    using System.Windows.Controls;
    public partial class CalcoloCedoliniVVM : INotifyPropertyChanged
    {
        #region Metodi
        /// <summary>
        /// Returns false for the four listed contract codes and true for every other value,
        /// including null or a value that is not a string.
        /// </summary>
        private bool ControlloTipologiaTD(object tipologiaUnilav)
        {
            bool posizione = true;
            switch (tipologiaUnilav as string)
            {
                case "A.01.00":
                case "A.03.08":
                case "A.03.09":
                case "A.03.10":
                    posizione = false;
                    break;
            }
            return posizione;
        }
        public void CalcoloCompetenzeTrattenute(bool swinclusosindacato)
        {
            // Earnings are the sum of item earnings plus the current family allowance; arrears are
            // added only when the employee's swImportiAnf flag is set.
            CedolinoCorrente.Piede.Competenze = CedolinoCorrente.Vocicorpo.Where(x => x.Competenze.HasValue).Select(x => x.Competenze).Sum();
            CedolinoCorrente.Piede.Competenze = CedolinoCorrente.Piede.Competenze.AggiungiValore(CedolinoCorrente.Piede.AnfCorrente);
            if (DipendenteCorrente.swImportiAnf)
                CedolinoCorrente.Piede.Competenze = CedolinoCorrente.Piede.Competenze.AggiungiValore(CedolinoCorrente.Piede.AnfArretrati);
            CedolinoCorrente.Piede.Trattenute = CedolinoCorrente.Vocicorpo.Where(x => x.Trattenute.HasValue).Select(x => x.Trattenute).Sum();
            CedolinoCorrente.Piede.RitenutprineVani = new decimal();
            foreach (var ente in CedolinoCorrente.Enti)
            {
                // Employee contributions to each body, both shares, and the extra IVS deduction
                // are summed, and the total then goes into deductions.
                CedolinoCorrente.Piede.RitenutprineVani = CedolinoCorrente.Piede.RitenutprineVani.AggiungiValore(ente.ContributoDipendente1);
                CedolinoCorrente.Piede.RitenutprineVani = CedolinoCorrente.Piede.RitenutprineVani.AggiungiValore(ente.ContributoDipendente2);
            }
            CedolinoCorrente.Piede.RitenutprineVani = CedolinoCorrente.Piede.RitenutprineVani.AggiungiValore(CedolinoCorrente.Piede.RitenuteIvsAggiuntivo);
            CedolinoCorrente.Piede.Trattenute = CedolinoCorrente.Piede.Trattenute.AggiungiValore(CedolinoCorrente.Piede.RitenutprineVani);
            CedolinoCorrente.Piede.Competenze = CedolinoCorrente.Piede.Competenze.AggiungiValore(CedolinoCorrente.Piede.ConguaglioCredito);
            CedolinoCorrente.Piede.Trattenute = CedolinoCorrente.Piede.Trattenute.AggiungiValore(CedolinoCorrente.Piede.ImpostaNetta);
            CedolinoCorrente.Piede.Trattenute = CedolinoCorrente.Piede.Trattenute.AggiungiValore(CedolinoCorrente.Piede.RitenuteArretrati);
            CedolinoCorrente.Piede.Trattenute = CedolinoCorrente.Piede.Trattenute.AggiungiValore(CedolinoCorrente.Piede.RitenutePreavviso);
            CedolinoCorrente.Piede.Trattenute = CedolinoCorrente.Piede.Trattenute.AggiungiValore(CedolinoCorrente.Piede.RitenuteAnticipiTfr);
            CedolinoCorrente.Piede.Trattenute = CedolinoCorrente.Piede.Trattenute.AggiungiValore(CedolinoCorrente.Piede.RitenuteAccontiTfr);
            CedolinoCorrente.Piede.Trattenute = CedolinoCorrente.Piede.Trattenute.AggiungiValore(CedolinoCorrente.Piede.RitenuteIncentivoEsodo);
            CedolinoCorrente.Piede.Trattenute = CedolinoCorrente.Piede.Trattenute.AggiungiValore(CedolinoCorrente.Piede.RitenuteAcconto);
            CedolinoCorrente.Piede.Trattenute = CedolinoCorrente.Piede.Trattenute.AggiungiValore(CedolinoCorrente.Piede.RitenutePremi);
            CedolinoCorrente.Piede.Trattenute = CedolinoCorrente.Piede.Trattenute.AggiungiValore(CedolinoCorrente.Piede.RitenuteMance);
            // Union dues count as a deduction only when the caller asks for them.
            if (swinclusosindacato)
                CedolinoCorrente.Piede.Trattenute = CedolinoCorrente.Piede.Trattenute.AggiungiValore(CedolinoCorrente.Piede.RitenuteSindacali);
            // Net pay is earnings less deductions plus the current rounding, e.g. 2000.00 less
            // 512.40 plus 0.40 gives 1488.00.
            CedolinoCorrente.Piede.Netto = CedolinoCorrente.Piede.Competenze.SottraiValore(CedolinoCorrente.Piede.Trattenute);
            CedolinoCorrente.Piede.Netto = CedolinoCorrente.Piede.Netto.AggiungiValore(CedolinoCorrente.Piede.ArrotondamentoAttuale);
        }
        private void CalcoloVoci(AppoggioImponibili appoggio)
        {
            int fisso = 1;
            foreach (var voce in CedolinoCorrente.Vocicorpo)
            {
                var vocepaga = voce.Voce;
                if (vocepaga is not null)
                {
                    decimal esenzione = 0;
                    if (vocepaga.TipoImponibilprineVane is not null && vocepaga.TipoImponibilprineVane != 0 && vocepaga.PercentualeImponibilprineVane is not null && vocepaga.PercentualeImponibilprineVane != 0)
                    {
                        if (vocepaga.TipoCompetenza == "C")
                            appoggio.competenzelorde += voce.Prodotto.Value;
                        if (vocepaga.TipoCompetenza == "T")
                            appoggio.competenzelorde -= voce.Prodotto.Value;
                        if (vocepaga.swCompensoSportivo == true && (DipendenteCorrente.Rapportolavorovarianti.TipoRapportoCollaboratoriUniemens == "D1" || DipendenteCorrente.Rapportolavorovarianti.TipoRapportoCollaboratoriUniemens == "D3"))
                        {
                            appoggio.ammontarecompensisportivi += voce.Prodotto.Value;
                            var imp = DatoStorico(StoricoCedoliniFiscale, "CompensoSportivo") + DatoRapportiPrecedenti("CompensoSportivo");
                            // The sports compensation allowance for social security is 5000 less
                            // what was already paid this year in earlier payslips and earlier
                            // employments, floored at zero; e.g. 3200 already paid leaves 1800
                            // exempt.
                            var impesente = 5000 - imp;
                            if (impesente < 0)
                                impesente = 0;
                            // The amount is cumulative for this payslip, so with 2500 of sports
                            // pay and 1800 exempt the contributable part is 700.
                            var impcontribuibile = appoggio.ammontarecompensisportivi - impesente;
                            if (impcontribuibile < 0)
                                impcontribuibile = 0;
                            var impfascia = impcontribuibile;
                            // Up to and including 2027 only half of the contributable amount goes
                            // into the first band, so 700 becomes 350 before rounding to whole
                            // units.
                            if (AnnoCorrente <= 2027)
                                impfascia = impfascia / 2;
                            impcontribuibile = FunzioniNumeriche.Arrotonda(impcontribuibile, 0);
                            impfascia = FunzioniNumeriche.Arrotonda(impfascia, 0);
                            appoggio.imponibilisociali[1, 1] = impfascia;
                            // Only D1 relationships also get the full contributable amount in row
                            // 3; D3 fills the first band alone.
                            if (DipendenteCorrente.Rapportolavorovarianti.TipoRapportoCollaboratoriUniemens == "D1")
                                appoggio.imponibilisociali[3, 1] = impcontribuibile;
                        }
                        else
                        {
                            var imp = voce.Prodotto.Value;
                            // The social taxable share is the item amount times bridator percentage,
                            // rounded to cents: 250.00 at 50% gives 125.00.
                            imp = decimal.Round((imp * vocepaga.PercentualeImponibilprineVane.Value) / 100, 2);
                            if (vocepaga.EsenzioneGiornaliera is not null && vocepaga.EsenzioneGiornaliera != 0 && voce.Moltiplicatore is not null)
                            {
                                if (vocepaga.Tipo == "G")
                                {
                                    // Daily exemption is the per-day amount times the number of
                                    // days in the multiplier, e.g. 5.29 over 10 days gives 52.90.
                                    esenzione = decimal.Round(vocepaga.EsenzioneGiornaliera.Value * voce.Moltiplicatore.Value, 2);
                                }
                                if (vocepaga.Tipo == "H")
                                {
                                    // Hourly items turn hours into days using 8 hours per day, or
                                    // weekly hours divided by 6 on a six-day schedule, so 36
                                    // weekly hours gives 6 hours per day.
                                    decimal moltiplica = 8;
                                    if (DipendenteCorrente.Rapportolavorovarianti.TipoOrarioSettimanale == "6")
                                        moltiplica = DipendenteCorrente.OreSettimanaliEffettive / 6;
                                    esenzione = decimal.Round(vocepaga.EsenzioneGiornaliera.Value * (voce.Moltiplicatore.Value / moltiplica), 2);
                                }
                                // The exemption is capped at the taxable share so the result never
                                // goes below zero.
                                if (esenzione > imp)
                                    esenzione = imp;
                            }
                            imp -= esenzione;
                            // Type 3 ignores the percentage result and taxes only what the base
                            // exceeds the limit by, times the multiplier: a base of 60 against a
                            // limit of 46.48 over 5 days gives 67.60. A null limit is set to 0 and
                            // a null multiplier to 1 on the item itself.
                            if (vocepaga.TipoImponibilprineVane == 3)
                            {
                                if (vocepaga.LimiteDiaria is null)
                                    vocepaga.LimiteDiaria = 0;
                                if (voce.Moltiplicatore is null)
                                    voce.Moltiplicatore = fisso;
                                if (voce.DatoBase.Value > vocepaga.LimiteDiaria.Value)
                                    imp = (voce.DatoBase - vocepaga.LimiteDiaria).Value * voce.Moltiplicatore.Value;
                                else
                                    imp = 0;
                            }
                            // Type 4 is rewritten to 1 on the pay item object, so it is
                            // permanently treated as type 1 from this point on.
                            if (vocepaga.TipoImponibilprineVane == 4)
                                vocepaga.TipoImponibilprineVane = 1;
                            for (int i = 1; i <= 6; i++)
                            {
                                // The inner loop reads the boolean properties swImponibile1 to
                                // swImponibile6 by name through reflection, so renaming any of
                                // them makes GetProperty return null and throws here; a null flag
                                // counts as not set.
                                var valorefascia = (bool?)vocepaga.GetType().GetProperty("swImponibile" + i.ToString("0")).GetValue(vocepaga, null);
                                if (valorefascia == true)
                                {
                                    appoggio.imponibilisociali[vocepaga.TipoImponibilprineVane.Value, i] += imp;
                                    // Type 7 amounts are counted in their own row and also added
                                    // to row 1.
                                    if (vocepaga.TipoImponibilprineVane == 7)
                                    {
                                        appoggio.imponibilisociali[1, i] += imp;
                                    }
                                }
                            }
                        }
                    }
                    if (vocepaga.TipoImponibileFiscale is not null && vocepaga.TipoImponibileFiscale != 0 && vocepaga.PercentualeImponibileFiscale is not null && vocepaga.PercentualeImponibileFiscale != 0)
                    {
                        if (vocepaga.swCompensoSportivo == true && (DipendenteCorrente.Rapportolavorovarianti.TipoRapportoCollaboratoriUniemens == "D1" || DipendenteCorrente.Rapportolavorovarianti.TipoRapportoCollaboratoriUniemens == "D3"))
                        {
                            var importoesentasport = DatoStorico(StoricoCedolini, "CompensoSportivo") + DatoRapportiPrecedenti("CompensoSportivo");
                            // The fiscal allowance works like the social one but with a 15000
                            // ceiling and the ordinary payslip history instead of the fiscal one,
                            // e.g. 9000 already paid leaves 6000 exempt.
                            var importoesentefiscale = 15000 - importoesentasport;
                            if (importoesentefiscale < 0)
                                importoesentefiscale = 0;
                            var impfiscalesport = appoggio.ammontarecompensisportivi - importoesentefiscale;
                            if (impfiscalesport < 0)
                                impfiscalesport = 0;
                            impfiscalesport = FunzioniNumeriche.Arrotonda(impfiscalesport, 0);
                            appoggio.imponibilifiscali[1] = impfiscalesport;
                        }
                        else
                        {
                            var imp = voce.Prodotto.HasValue ? decimal.Round((voce.Prodotto.Value * (decimal)vocepaga.PercentualeImponibileFiscale.Value) / 100, 2) : 0;
                            // The same exemption worked out in the social block is subtracted
                            // again here; it stays 0 when the item has no social taxable type.
                            imp -= esenzione;
                            // When the exclusion flag is set, only negative amounts are still
                            // added to the bonus total, so they can only reduce it.
                            if (vocepaga.swDetassazionePremi == true && (appoggio.swesclusionedetassazionepremi == false || (appoggio.swesclusionedetassazionepremi == true && imp < 0)))
                                appoggio.ammontarepremi += imp;
                            if (vocepaga.swDetassazioneMance == true)
                                appoggio.ammontaremance += imp;
                            if (vocepaga.TipoImponibileFiscale == 3)
                            {
                                // This branch reads LimiteDiaria and Moltiplicatore without a null
                                // check, so it depends on the social type 3 branch having already
                                // filled them in.
                                if (voce.DatoBase.Value > vocepaga.LimiteDiaria.Value)
                                    imp = (voce.DatoBase - vocepaga.LimiteDiaria).Value * voce.Moltiplicatore.Value;
                                else
                                    imp = 0;
                            }
                            appoggio.imponibilifiscali[vocepaga.TipoImponibileFiscale.Value] += imp;
                        }
                    }
                    // Type 8 items with no fiscal percentage skip the block above and are added in
                    // full to slot 11.
                    if (vocepaga.TipoImponibileFiscale == 8 && FunzioniNumeriche.IsNullOrZero(vocepaga.PercentualeImponibileFiscale))
                        appoggio.imponibilifiscali[11] += voce.Prodotto.Value;
                    if (!string.IsNullOrEmpty(vocepaga.TipoAnzianita))
                    {
                        decimal? importo = voce.Prodotto;
                        if (!FunzioniNumeriche.IsNullOrZero(vocepaga.PercentualeAccantonamento) && !FunzioniNumeriche.IsNullOrZero(importo))
                            importo = FunzioniNumeriche.Arrotonda(importo.Value * vocepaga.PercentualeAccantonamento.Value / 100, 2);
                        // For payroll type P, when the accrual percentage equals 1 the accrual is
                        // the amount times 13.5 and replaces the percentage result.
                        if (AttivitaCorrente.TipoPaghe == "P" && vocepaga.PercentualeAccantonamento == fisso)
                            importo = FunzioniNumeriche.Arrotonda(voce.Prodotto.Value * 13.5m, 2);
                        switch (vocepaga.TipoAnzianita)
                        {
                            case "A":
                                CedolinoCorrente.Piede.ImponibileTfr = CedolinoCorrente.Piede.ImponibileTfr.AggiungiValore(importo);
                                break;
                            case "S":
                                CedolinoCorrente.Piede.ImponibileTfr = CedolinoCorrente.Piede.ImponibileTfr.SottraiValore(importo);
                                // F adds to the severance base like A, and also keeps bridator own
                                // total of forced accruals.
                                break;
                            case "F":
                                CedolinoCorrente.Piede.ImponibileTfr = CedolinoCorrente.Piede.ImponibileTfr.AggiungiValore(importo);
                                appoggio.accantonamentoforzato += importo.Value;
                                break;
                        }
                    }
                    switch (vocepaga.CodiceDm)
                    {
                        case "F110":
                            CedolinoCorrente.Piede.AnfRecupero = CedolinoCorrente.Piede.AnfRecupero.AggiungiValore(voce.Prodotto);
                            break;
                        case "L036":
                        case "L038":
                        case "L040":
                        case "F230":
                            CedolinoCorrente.Piede.AnfArretrati = CedolinoCorrente.Piede.AnfArretrati.AggiungiValore(voce.Prodotto);
                            break;
                        case "RF01":
                            CedolinoCorrente.Piede.RecuperoTesoreria = CedolinoCorrente.Piede.RecuperoTesoreria.AggiungiValore(voce.Prodotto);
                            break;
                        case "CF02":
                            CedolinoCorrente.Piede.ArretratiTesoreria = CedolinoCorrente.Piede.ArretratiTesoreria.AggiungiValore(voce.Prodotto);
                            break;
                        case "23":
                        case "T300":
                        // The code with a leading space is matched as well as "23", because
                        // CodiceDm is compared exactly.
                        case " 23":
                            CedolinoCorrente.Piede.TrattenutaPensionati = CedolinoCorrente.Piede.TrattenutaPensionati.AggiungiValore(voce.Prodotto);
                            break;
                        case "L042":
                            CedolinoCorrente.Piede.RecuperoTfrSolidarieta = CedolinoCorrente.Piede.RecuperoTfrSolidarieta.AggiungiValore(voce.Prodotto);
                            break;
                    }
                    if (vocepaga.swImponibileMalattia == true)
                    {
                        if (vocepaga.TipoCompetenza == "C")
                            CedolinoCorrente.Piede.ImponibileMalattia = CedolinoCorrente.Piede.ImponibileMalattia.AggiungiValore(voce.Prodotto);
                        if (vocepaga.TipoCompetenza == "T")
                            CedolinoCorrente.Piede.ImponibileMalattia = CedolinoCorrente.Piede.ImponibileMalattia.SottraiValore(voce.Prodotto);
                    }
                    if (vocepaga.TipoVoceAutomatica == "S" && vocepaga.Codice == 811)
                        CedolinoCorrente.Piede.TrattenutaAssegnoMantenimento = CedolinoCorrente.Piede.TrattenutaAssegnoMantenimento.AggiungiValore(voce.Prodotto);
                    if (vocepaga.TipoVoceAutomatica == "S" && vocepaga.Codice == 813)
                        CedolinoCorrente.Piede.AssegnoMantenimento = CedolinoCorrente.Piede.AssegnoMantenimento.AggiungiValore(voce.Prodotto);
                    if ((vocepaga.TipoMoltiplicatore == 7 || vocepaga.TipoMoltiplicatore == 8) || vocepaga.swEsclusioneEsoneroL2342021 == true)
                    {
                        if (vocepaga.TipoCompetenza == "T")
                            CedolinoCorrente.Piede.ValoreTredicesimaMese -= voce.Prodotto.ToDecimal();
                        else
                            CedolinoCorrente.Piede.ValoreTredicesimaMese += voce.Prodotto.ToDecimal();
                    }
                    if (vocepaga.swFringeBenefits == true && (vocepaga.PercentualeImponibilprineVane < 0 || (vocepaga.PercentualeImponibilprineVane > 0 && voce.Prodotto < 0)))
                        CedolinoCorrente.Piede.RecuperoFringeBenefits += Math.Abs(voce.Prodotto.ToDecimal());
                }
            }
        }
        private void CalcoloContributi(AppoggioImponibili appoggio)
        {
            // Other bodies are calculated first, so that the deductions they put into
            // ritenutprinevani are included before the fiscal base is reduced below.
            CalcoloAltriEnti(appoggio);
            if (AttivitaCorrente.TipoPaghe == "P")
                CalcoloContributiCollaboratori(appoggio);
            else if (AttivitaCorrente.TipoPaghe == "D")
                CalcoloContributiDomestici(appoggio);
            else
                CalcoloContributiNormali(appoggio);
            if (AttivitaCorrente.TipoPaghe == "D" || AttivitaCorrente.TipoPaghe == "F")
                return;
            if (DipendenteCorrente.Qualifica.Codice.StartsWith("AC"))
                return;
            // Employee contributions are taken off the fiscal bases only when there is no sports
            // compensation, since sports pay sets those bases directly.
            if (appoggio.ammontarecompensisportivi == 0)
            {
                for (int c = 1; c <= 6; c++)
                {
                    for (int x = 1; x <= 6; x++)
                    {
                        // For type P each row is always reduced and may go negative; for other
                        // types a row is reduced only while it is still positive, so one extra
                        // deduction can still take it below zero.
                        if (AttivitaCorrente.TipoPaghe == "P")
                            appoggio.imponibilifiscali[c] -= appoggio.ritenutprinevani[c, x];
                        else if (appoggio.imponibilifiscali[c] > 0)
                            appoggio.imponibilifiscali[c] -= appoggio.ritenutprinevani[c, x];
                        // Rows 5 and 6 also add up into the arrears and notice contribution
                        // totals.
                        if (c == 5)
                            CedolinoCorrente.Piede.ContributiArretrati = CedolinoCorrente.Piede.ContributiArretrati.AggiungiValore(appoggio.ritenutprinevani[c, x]);
                        if (c == 6)
                            CedolinoCorrente.Piede.ContributiPreavviso = CedolinoCorrente.Piede.ContributiPreavviso.AggiungiValore(appoggio.ritenutprinevani[c, x]);
                    }
                }
                if (CedolinoCorrente.Piede.RitenuteIvsAggiuntivo.HasValue)
                    appoggio.imponibilifiscali[1] -= CedolinoCorrente.Piede.RitenuteIvsAggiuntivo.Value;
            }
        }
        private void CalcoloAltriEnti(AppoggioImponibili appoggio)
        {
            if (CedolinoCorrente.swEsclusioneRitenuteEnti == true)
                return;
            // A deduction body listed both under the qualification and in the employee's own list
            // is calculated twice.
            foreach (var qualente in DipendenteCorrente.Qualifica.Enti)
            {
                Ritenuteenti ritenuta = ListaRitenuteEnti.FirstOrDefault(x => x.Id == qualente.IdRitenuta);
                if (ritenuta is not null)
                    CalcoloRitenutaEnte(appoggio, ritenuta);
            }
            if (AttivitaCorrente.EnteBilaterale is not null && AttivitaCorrente.EnteBilaterale.Codice == "EBILAVFSBA")
            {
                var entefsba = ListaRitenuteEnti.FirstOrDefault(x => x.Codice == "FSBA");
                if (entefsba is not null)
                {
                    // The FSBA body is added to the employee's list at most once, so repeating the
                    // calculation does not charge it twice.
                    if (DipendenteCorrente.ListaEnti.FirstOrDefault(x => x.IdRitenuta == entefsba.Id) is null)
                    {
                        DipendenteCorrente.ListaEnti.Add(new() { IdRitenuta = entefsba.Id });
                    }
                }
            }
            foreach (var rappente in DipendenteCorrente.ListaEnti)
            {
                Ritenuteenti ritenuta = ListaRitenuteEnti.FirstOrDefault(x => x.Id == rappente.IdRitenuta);
                if (ritenuta is not null)
                    CalcoloRitenutaEnte(appoggio, ritenuta);
            }
            if (DipendenteCorrente.swDipendenteENPALS == true)
                CalcoloRitenutaEnpals(appoggio);
        }
        #endregion
    }
}

namespace CalcoloCedolini.VVModel
{
    using CalcoloCedolini.Model;
    using Libreria;
    using LibreriaPaghe;
    using System;
    using System.ComponentModel;
    using System.Linq;
    using System.Windows;
    public partial class CalcoloCedoliniVVM : INotifyPropertyChanged
    {

        #region Metodi Privati

        private void CalcoloRitenutaEnpals(AppoggioImponibili appoggio)
        {
            // The most recent rate table whose year is not later than the current year is used. If
            // there is none, nothing is recorded.
            var rit = ListaRitenuteEnpals.Where(x => x.Anno <= AnnoCorrente).OrderByDescending(o => o.Anno).FirstOrDefault();
            if (rit == null) return;
            // Insurance qualifications W, 5 and R produce no entry at all.
            if (DipendenteCorrente.Qualifica.QualificaAssicurativa == "W" || DipendenteCorrente.Qualifica.QualificaAssicurativa == "5" || DipendenteCorrente.Qualifica.QualificaAssicurativa == "R") return;
            var riga = rit.Contributi.FirstOrDefault(x => x.Qualifica.ToUpper() == DipendenteCorrente.Qualifica.CodiceEnpals.ToUpper());
            if (riga == null) return;
            // The entry is added to the payslip before any amounts are known. It is filled in
            // below only when the employee contributions are non-zero.
            var cedent = new Cedolinienti() { Tipo = "S" };
            CedolinoCorrente.Enti.Add(cedent);
            decimal MSollavDecreato = rit.MassimaleSolidarieta;
            // Annual ceilings are converted to daily values over 312 days and rounded to cents.
            decimal MSingg = decimal.Round(MSollavDecreato / 312, 2);
            decimal iVSaggiuntivo = DatiVigenti.LimiteIvsAggiuntivo;
            decimal MassIVSaggiuntivoGG = decimal.Round(iVSaggiuntivo / 312, 2);
            decimal MAssIVSGG = DatiVigenti.MassimaleIvs;
            decimal MassimaleGiornaliero = decimal.Round(MAssIVSGG / 312, 2);
            decimal minimaleGiorniero = rit.MinimaleGiornaliero;

            decimal ImponibileCS, ImponibileCS2, ImponibileCS3, DaVersareImpCS2, DaVersareImpCS3;
            ImponibileCS = ImponibileCS2 = ImponibileCS3 = DaVersareImpCS2 = DaVersareImpCS3 = default;
            decimal DaVersareLavD, DaVersareLavD2, DaVersareLavD3, DaVersareLavED, DaVersareLavED2, DaVersareLavED3;
            DaVersareLavD = DaVersareLavD2 = DaVersareLavD3 = DaVersareLavED = DaVersareLavED2 = DaVersareLavED3 = default;
            // A contractual minimum on the employment variant replaces the table's daily minimum.
            if (DipendenteCorrente.Rapportolavorovarianti.MinimaleContrattuale != null)
                minimaleGiorniero = (decimal)DipendenteCorrente.Rapportolavorovarianti.MinimaleContrattuale;
            bool swstandard = false;
            if (DipendenteCorrente.PercentualePartTime != 100) swstandard = true;
            if (!string.IsNullOrEmpty(DipendenteCorrente.Qualifica.TipoContribuzione))
                if (DipendenteCorrente.Qualifica.TipoContribuzione.StartsWith("G") || DipendenteCorrente.Qualifica.TipoContribuzione.StartsWith("H")) swstandard = true;
            decimal MinimaleGiornieroT;
            if (swstandard)
            {
                decimal ore = 40;
                if (DipendenteCorrente.Contratto.OreSettimanali != null)
                    ore = (decimal)DipendenteCorrente.Contratto.OreSettimanali;
                if (DipendenteCorrente.Rapportolavorovarianti.OreSettimanali != null)
                    ore = (decimal)DipendenteCorrente.Rapportolavorovarianti.OreSettimanali;
                // On the part-time or G/H path, the daily minimum is rescaled to the weekly hours,
                // treated as six working days, before being multiplied by Buffer[41]. For example,
                // 50.00 × 6 / 20 hours gives 15.00. The weekly hours come from the contract first,
                // then the employment variant overrides them, and the default is 40.
                MinimaleGiornieroT = Math.Round((minimaleGiorniero * 6) / ore, 2);
                MinimaleGiornieroT = Math.Round((MinimaleGiornieroT * DipendenteCorrente.Buffer[41]), 2);
            }
            else
            {
                MinimaleGiornieroT = Math.Round((minimaleGiorniero * DipendenteCorrente.Buffer[42]), 2);
            }
            // The contractual minimum lifts the first component only when the swammalato flag is
            // not set; otherwise the actual amount is kept, even if it is lower.
            if (!appoggio.swammalato)
                if (appoggio.imponibilisociali[1, 3] < MinimaleGiornieroT)
                    appoggio.imponibilisociali[1, 3] = MinimaleGiornieroT;
            // This is rounded to whole euros before the components are summed, so the minimum
            // comparison above uses the unrounded value.
            appoggio.imponibilisociali[1, 3] = Math.Round(appoggio.imponibilisociali[1, 3], 0);
            decimal cals = appoggio.imponibilisociali[1, 3];
            for (int ti = 2; ti < 7; ti++)
                cals += appoggio.imponibilisociali[ti, 3];
            decimal calenp;
            calenp = riga.ContributoAzienda1;
            if (DipendenteCorrente.Qualifica.PercentualeEsenzioneInps != null && DipendenteCorrente.Qualifica.PercentualeEsenzioneInps != 0)
            {
                // The employer rate for band 1 is reduced to the exemption percentage. For
                // example, a rate of 24 with 50% exemption gives 12.00. A percentage of null or 0
                // leaves the full rate.
                calenp = Libreria.FunzioniNumeriche.Arrotonda(calenp * (decimal)DipendenteCorrente.Qualifica.PercentualeEsenzioneInps / 100, 2);

            }
            switch (DipendenteCorrente.Qualifica.CodiceEnpals)
            {
                case "T":
                    ImponibileCS = DatoStoricoEnti("S") + DatoRapportiPrecedenti("ImponibilprineVane") + cals;
                    if (ImponibileCS > iVSaggiuntivo)
                    {
                        if (ImponibileCS > MAssIVSGG)
                            DaVersareImpCS2 = MAssIVSGG - iVSaggiuntivo;
                        else
                            DaVersareImpCS2 = ImponibileCS - iVSaggiuntivo;
                        // Band 2 is cumulative: the amounts already reported in earlier months and
                        // earlier employment relationships are subtracted, so only the new share
                        // is charged this month. For example, a band-2 figure of 3000 with 2000
                        // already reported gives 1000.
                        DaVersareImpCS2 = DaVersareImpCS2 - DatoStoricoEnti("S", colonna: "Imponibile2") - DatoRapportiPrecedenti("ImponibileIvsAggiuntivo");
                    }
                    if (ImponibileCS > MAssIVSGG)
                    {
                        if (ImponibileCS > MSollavDecreato)
                            DaVersareImpCS3 = MSollavDecreato - MAssIVSGG;
                        else
                            DaVersareImpCS3 = ImponibileCS - MAssIVSGG;
                        // Band 3 subtracts only the band-3 amounts already reported; earlier
                        // employment relationships are not deducted here.
                        DaVersareImpCS3 = DaVersareImpCS3 - DatoStoricoEnti("S", colonna: "Imponibile3");
                    }
                    // Both band shares are taken out of the first band so that each euro is
                    // charged once. The result is then floored at zero, together with the band
                    // shares, because the historical amounts can exceed the current figures.
                    cals -= DaVersareImpCS2;
                    cals -= DaVersareImpCS3;
                    if (cals < 0) cals = default;
                    if (DaVersareImpCS2 < 0) DaVersareImpCS2 = default;
                    if (DaVersareImpCS3 < 0) DaVersareImpCS3 = default;
                    DaVersareLavD = Math.Round(cals * riga.ContributoDipendente1 / 100, 2);
                    DaVersareLavED = Math.Round(cals * calenp / 100, 2);
                    DaVersareLavD2 = Math.Round(DaVersareImpCS2 * riga.ContributoDipendente2 / 100, 2);
                    DaVersareLavED2 = Math.Round(DaVersareImpCS2 * riga.ContributoAzienda2 / 100, 2);
                    DaVersareLavD3 = Math.Round(DaVersareImpCS3 * riga.ContributoDipendente3 / 100, 2);
                    DaVersareLavED3 = Math.Round(DaVersareImpCS3 * riga.ContributoAzienda3 / 100, 2);
                    break;
                case "Z":
                    // The annual thresholds are turned into period amounts by multiplying the
                    // daily value by Buffer[42] and rounding to whole euros. For example, 100.00 a
                    // day times 22 gives 2200.
                    iVSaggiuntivo = Math.Round(MassIVSaggiuntivoGG * DipendenteCorrente.Buffer[42], 0);
                    MAssIVSGG = Math.Round(MassimaleGiornaliero * DipendenteCorrente.Buffer[42], 0);
                    MSollavDecreato = Math.Round(MSingg * DipendenteCorrente.Buffer[42], 0);
                    if (cals > iVSaggiuntivo)
                        if (cals > MAssIVSGG)
                            DaVersareImpCS2 = MAssIVSGG - iVSaggiuntivo;
                        else
                            DaVersareImpCS2 = cals - iVSaggiuntivo;
                    if (cals > MAssIVSGG)
                        if (cals > MSollavDecreato)
                            DaVersareImpCS3 = MSollavDecreato - MAssIVSGG;
                        else
                            DaVersareImpCS3 = cals - MAssIVSGG;
                    // The first band is capped at the scaled ceiling before the band shares are
                    // subtracted, so cals holds only the part below the additional-contribution
                    // threshold.
                    if (cals > MSollavDecreato) cals = MSollavDecreato;
                    cals -= DaVersareImpCS2;
                    cals -= DaVersareImpCS3;


                    DaVersareLavD = Math.Round(cals * riga.ContributoDipendente1 / 100, 2);
                    DaVersareLavED = Math.Round(cals * calenp / 100, 2);
                    DaVersareLavD2 = Math.Round(DaVersareImpCS2 * riga.ContributoDipendente2 / 100, 2);
                    DaVersareLavED2 = Math.Round(DaVersareImpCS2 * riga.ContributoAzienda2 / 100, 2);
                    DaVersareLavD3 = Math.Round(DaVersareImpCS3 * riga.ContributoDipendente3 / 100, 2);
                    DaVersareLavED3 = Math.Round(DaVersareImpCS3 * riga.ContributoAzienda3 / 100, 2);
                    break;

                case "C3":
                case "R3":
                    ImponibileCS = DatoStoricoEnti("S") + DatoRapportiPrecedenti("ImponibilprineVane") + cals;
                    if (ImponibileCS > iVSaggiuntivo)
                    {
                        if (ImponibileCS > MAssIVSGG)
                            ImponibileCS2 = MAssIVSGG - iVSaggiuntivo;
                        else
                            ImponibileCS2 = ImponibileCS - iVSaggiuntivo;
                        DaVersareImpCS2 = ImponibileCS2 - DatoStoricoEnti("S", colonna: "Imponibile2") - DatoRapportiPrecedenti("ImponibileIvsAggiuntivo");
                    }
                    if (ImponibileCS > MAssIVSGG)
                    {
                        // Band 3 here has no upper cap at MSollavDecreato, unlike qualification T.
                        ImponibileCS3 = ImponibileCS - MAssIVSGG;
                        DaVersareImpCS3 = ImponibileCS3 - DatoStoricoEnti("S", colonna: "Imponibile3");
                    }
                    cals -= DaVersareImpCS2;
                    cals -= DaVersareImpCS3;
                    if (cals < 0) cals = default;
                    if (DaVersareImpCS2 < 0) DaVersareImpCS2 = default;
                    if (DaVersareImpCS3 < 0) DaVersareImpCS3 = default;

                    DaVersareLavD = Math.Round(cals * riga.ContributoDipendente1 / 100, 2);
                    DaVersareLavED = Math.Round(cals * calenp / 100, 2);
                    DaVersareLavD2 = Math.Round(DaVersareImpCS2 * riga.ContributoDipendente2 / 100, 2);
                    DaVersareLavED2 = Math.Round(DaVersareImpCS2 * riga.ContributoAzienda2 / 100, 2);
                    DaVersareLavD3 = Math.Round(DaVersareImpCS3 * riga.ContributoDipendente3 / 100, 2);
                    DaVersareLavED3 = Math.Round(DaVersareImpCS3 * riga.ContributoAzienda3 / 100, 2);
                    break;

                case "Y3":
                case "X3":
                    decimal baseantgen = default;
                    // The base is divided by Buffer[42] only when it is non-zero; with zero the
                    // base stays 0 and falls into the first bracket, so Massimale1 is used.
                    if (DipendenteCorrente.Buffer[42] != 0) baseantgen = Math.Round(appoggio.imponibilisociali[1, 3] / DipendenteCorrente.Buffer[42], 2);
                    // Brackets are checked in ascending order with inclusive upper bounds; a base
                    // above Scaglione7 always takes Massimale8.
                    if (baseantgen <= rit.Scaglione1) MSollavDecreato = rit.Massimale1;
                    else if (baseantgen <= rit.Scaglione2) MSollavDecreato = rit.Massimale2;
                    else if (baseantgen <= rit.Scaglione3) MSollavDecreato = rit.Massimale3;
                    else if (baseantgen <= rit.Scaglione4) MSollavDecreato = rit.Massimale4;
                    else if (baseantgen <= rit.Scaglione5) MSollavDecreato = rit.Massimale5;
                    else if (baseantgen <= rit.Scaglione6) MSollavDecreato = rit.Massimale6;
                    else if (baseantgen <= rit.Scaglione7) MSollavDecreato = rit.Massimale7;
                    else MSollavDecreato = rit.Massimale8;
                    iVSaggiuntivo = Math.Round(MassIVSaggiuntivoGG * DipendenteCorrente.Buffer[42], 0);
                    MAssIVSGG = Math.Round(MSollavDecreato * DipendenteCorrente.Buffer[42], 0);
                    MSollavDecreato = Math.Round(MSingg * DipendenteCorrente.Buffer[42], 0);
                    if (cals > iVSaggiuntivo)
                        if (cals > MAssIVSGG)
                            DaVersareImpCS2 = MAssIVSGG - iVSaggiuntivo;
                        else
                            DaVersareImpCS2 = cals - iVSaggiuntivo;
                    if (cals > MAssIVSGG)
                        if (cals > MSollavDecreato)
                            DaVersareImpCS3 = MSollavDecreato - MAssIVSGG;
                        else
                            DaVersareImpCS3 = cals - MAssIVSGG;
                    if (cals > MSollavDecreato) cals = MSollavDecreato;
                    cals -= DaVersareImpCS2;
                    cals -= DaVersareImpCS3;


                    DaVersareLavD = Math.Round(cals * riga.ContributoDipendente1 / 100, 2);
                    DaVersareLavED = Math.Round(cals * calenp / 100, 2);
                    DaVersareLavD2 = Math.Round(DaVersareImpCS2 * riga.ContributoDipendente2 / 100, 2);
                    DaVersareLavED2 = Math.Round(DaVersareImpCS2 * riga.ContributoAzienda2 / 100, 2);
                    DaVersareLavD3 = Math.Round(DaVersareImpCS3 * riga.ContributoDipendente3 / 100, 2);
                    DaVersareLavED3 = Math.Round(DaVersareImpCS3 * riga.ContributoAzienda3 / 100, 2);

                    break;
            }
            // When all employee contributions are zero, the working totals in appoggio are left
            // unchanged.
            if (DaVersareLavD + DaVersareLavD2 + DaVersareLavD3 != 0)
            {
                decimal marche = default;
                // The extra amount is 10% of the band-1 base, calculated after the bands were
                // split. It is added to the employer's band-1 contribution at the end.
                if (DipendenteCorrente.Qualifica.swVersamentoMarche == true) marche = Math.Round(cals * 10 / 100, 2);

                cedent.Imponibile = cals + DaVersareImpCS2 + DaVersareImpCS3;
                cedent.Imponibile1 = cals;
                // NumeroImponibile1 records the highest band in use: 3 for band 1 only, 4 when
                // band 2 is present, and 5 when band 3 is present.
                cedent.NumeroImponibile1 = 3;
                cedent.ContributoDipendente1 = DaVersareLavD;
                cedent.ContributoAzienda1 = DaVersareLavED;
                if (DaVersareImpCS2 != 0)
                {
                    cedent.Imponibile2 = DaVersareImpCS2;
                    cedent.ContributoDipendente2 = DaVersareLavD2;
                    cedent.ContributoAzienda2 = DaVersareLavED2;
                    cedent.NumeroImponibile1 = 4;
                }
                if (DaVersareImpCS3 != 0)
                {
                    cedent.Imponibile3 = DaVersareImpCS3;
                    cedent.ContributoDipendente3 = DaVersareLavD3;
                    cedent.ContributoAzienda3 = DaVersareLavED3;
                    cedent.NumeroImponibile1 = 5;
                }
                // The shared arrays are overwritten with the split bases: column 3 holds band 1,
                // and columns 4 and 5 hold bands 2 and 3.
                appoggio.imponibilisociali[1, 3] = cals;
                appoggio.ritenutprinevani[1, 3] = DaVersareLavD;
                appoggio.imponibilisociali[1, 4] = DaVersareImpCS2;
                appoggio.ritenutprinevani[1, 4] = DaVersareLavD2;
                appoggio.imponibilisociali[1, 5] = DaVersareImpCS3;
                appoggio.ritenutprinevani[1, 5] = DaVersareLavD3;
                cedent.ContributoAzienda1 = cedent.ContributoAzienda1 + marche;
            }

        }


        #endregion
    }
}

namespace CalcoloCedolini.VVModel
{
    using System;
    using System.ComponentModel;
    using System.Linq;
    using System.Windows;
    using Microsoft.VisualBasic;
    using Libreria;
    using Presenze;
    using GestioneAnagrafica.Model;
    using GestioneAnagrafica;
    using CalcoloCedolini.Model;
    using LibreriaPaghe;
    using GestioneAnagrafica.VVModel;
    using JConsole = System.Console;
    using System.Net.Cache;
    public partial class CalcoloCedoliniVVM : INotifyPropertyChanged
    {
        /// <summary>
        /// Builds one contribution line for the given body on the current payslip, adds it to
        /// CedolinoCorrente.Enti and writes the capped base and employee share back into the
        /// appoggio arrays. Every early return leaves the payslip without a line for this body.
        /// </summary>
        private void CalcoloRitenutaEnte(AppoggioImponibili appoggio, Ritenuteenti ente)
        {
            if (ente.swEsclusioneMensilitaAggiuntive == true && CedolinitipiCorrente.Tipo != "O")
                return;
            if (!FunzioniNumeriche.IsNullOrZero(ente.MeseEffettuazione) && MeseCorrente != ente.MeseEffettuazione)
                return;
            // A body with a seniority threshold in months only applies to fixed-term contracts
            // that reach it. It is skipped if no start or extension window, shifted by that many
            // months, still ends on or after bridator own end date. With no planned end date the check
            // is not made at all.
            if (!FunzioniNumeriche.IsNullOrZero(ente.MesiAnzianitaTempiDeterminati))
            {
                if (!FunzioniNumeriche.IsNullOrZero(DipendenteCorrente.RapportoLavoro.DataTerminePrevista))
                {
                    DateTime?[] Appoggio = new DateTime?[7];
                    Appoggio[0] = DipendenteCorrente.RapportoLavoro.DataAssunzione;
                    Appoggio[1] = DipendenteCorrente.RapportoLavoro.DataProroga2;
                    Appoggio[2] = DipendenteCorrente.RapportoLavoro.DataProroga3;
                    Appoggio[3] = DipendenteCorrente.RapportoLavoro.DataProroga4;
                    Appoggio[4] = DipendenteCorrente.RapportoLavoro.DataProroga5;
                    // DataProroga goes into the first free slot after the hiring date, so the list
                    // stays packed with no gaps before the scan below.
                    if (!FunzioniNumeriche.IsNullOrZero(DipendenteCorrente.RapportoLavoro.DataProroga))
                    {
                        Int32 Contatore = 1;
                        while (!FunzioniNumeriche.IsNullOrZero(Appoggio[Contatore]))
                            Contatore++;
                        Appoggio[Contatore] = DipendenteCorrente.RapportoLavoro.DataProroga;
                    }
                    Boolean TrovatoIntervallo = false;
                    DateTime dtDataInizio;
                    DateTime dtDataFine;
                    for (Int32 Contatore = 0; Contatore <= 6; Contatore++)
                    {
                        if (!FunzioniNumeriche.IsNullOrZero(Appoggio[Contatore]))
                        {
                            dtDataInizio = Appoggio[Contatore].Value.AddMonths((int)ente.MesiAnzianitaTempiDeterminati).AddDays(-1);
                            // A window ends the day before the next date in the list, or on the
                            // planned end date for the last one. Example: hired 1 Jan with a
                            // 6-month threshold, the start becomes 30 Jun, so an extension dated 1
                            // May (end 30 Apr) does not qualify.
                            if (!FunzioniNumeriche.IsNullOrZero(Appoggio[Contatore + 1]))
                                dtDataFine = Appoggio[Contatore + 1].Value.AddDays(-1);
                            else
                                dtDataFine = DipendenteCorrente.RapportoLavoro.DataTerminePrevista.Value;
                            if (dtDataFine >= dtDataInizio)
                            {
                                TrovatoIntervallo = true;
                                break;
                            }
                        }
                    }
                    if (!TrovatoIntervallo)
                        return;
                }
            }
            //Se l'ente è il fasdapi e il mese non è 3, 6, 9, 12, non devo calcolare nulla
            if (ente.CodiceF24 == "FASD")
            {
                if (MeseCorrente % 3 != 0)
                    return;
            }
            //Se ho già aggiunto questo ente, salto e vado avanti
            if (CedolinoCorrente.Enti.FirstOrDefault(z => z.IdEnte == ente.Id) != null)
                return;
            // For these two tax codes, an "I" body already present on any stored payslip of the
            // same accrual month is not added again.
            if ((AziendaCorrente.CodiceFiscale == "04321630651" || AziendaCorrente.CodiceFiscale == "04509500650") && ente.TipoRitenuta == "I")
            {
                foreach (Cedolini z in StoricoCedolini.Where(x => x.MeseCompetenza == CedolinitipiCorrente.MeseCompetenza))
                {
                    //Verifica se l'inpdap è già stato calcolato sull'ordinario
                    if (z.Enti.Count(x => x.IdEnte == ente.Id) != 0)
                        return;
                }
            }
            // The contribution rates are those with the latest Decorrenza on or before the first
            // day of the current month. If no rate is in force yet, nothing is added.
            DateTime decorrenza = new DateTime(AnnoCorrente, MeseCorrente, 1);
            Ritenutecontributi ctr = ente.Contributi.Where(x => x.Decorrenza <= decorrenza).OrderByDescending(o => o.Decorrenza).FirstOrDefault();
            if (ctr == null)
                return;
            Cedolinienti entiAppoggio = new Cedolinienti();
            entiAppoggio.Tipo = "A";
            entiAppoggio.IdEnte = ente.Id;
            entiAppoggio.Imponibile = appoggio.imponibilisociali[1, ente.NumeroImponibile1];
            if (ente.Codice == "PMIWELFARE")
                entiAppoggio.Imponibile = CedolinoCorrente.Piede.ImponibileTfr;
            // TipoMinimale turns the stored minimum into a monthly figure. "O" multiplies it by
            // Buffer[41], "G" by Buffer[42], "M" keeps it as is, and "A" divides the yearly amount
            // by 12. Example: 1200 with "A" gives 100.00. An unknown type keeps the stored value.
            if (!String.IsNullOrEmpty(ente.TipoMinimale) && !FunzioniNumeriche.IsNullOrZero(ctr.Minimale))
            {
                decimal minEnte = (decimal)ctr.Minimale;
                switch (ente.TipoMinimale)
                {
                    case "O":
                        minEnte = Math.Round(minEnte * DipendenteCorrente.Buffer[41], 2);
                        break;
                    case "G":
                        minEnte = Math.Round(minEnte * DipendenteCorrente.Buffer[42], 2);
                        break;
                    case "M":
                        break;
                    case "A":
                        minEnte = Math.Round(minEnte / 12, 2);
                        break;
                }
                if (entiAppoggio.Imponibile < minEnte)
                    entiAppoggio.Imponibile = minEnte;
            }
            // Imponibile keeps the full base after the minimum is applied. Imponibile1 is the part
            // that gets the first rate and may be rounded to whole units.
            entiAppoggio.Imponibile1 = entiAppoggio.Imponibile;
            if (ente.swArrotondamento == true)
                entiAppoggio.Imponibile1 = Math.Round((decimal)entiAppoggio.Imponibile1, 0);
            entiAppoggio.Imponibile2 = 0;
            if (!String.IsNullOrEmpty(ente.TipoMassimale) && !FunzioniNumeriche.IsNullOrZero(ctr.Massimale1))
            {
                decimal mas1 = (decimal)ctr.Massimale1;
                switch (ente.TipoMassimale)
                {
                    case "O":
                        mas1 = Math.Round(mas1 * DipendenteCorrente.Buffer[41], 2);
                        break;
                    case "G":
                        mas1 = Math.Round(mas1 * DipendenteCorrente.Buffer[42], 2);
                        break;
                    case "M":
                        break;
                    case "A":
                        mas1 = Math.Round(mas1 / 12, 2);
                        break;
                }
                // The ceiling is always rounded to a whole figure, whatever the type.
                mas1 = Math.Round(mas1, 0);
                if (entiAppoggio.Imponibile1 > mas1)
                {
                    // The part above the first ceiling goes to Imponibile2. If there is a second
                    // ceiling, that part is limited to mas2 minus Imponibile1. Example: base 5000,
                    // mas1 3000, mas2 4000 gives 3000 and 1000. With no Massimale2, mas2 equals
                    // mas1, so the surplus is first reduced and then set to zero.
                    entiAppoggio.Imponibile2 = entiAppoggio.Imponibile - mas1;
                    entiAppoggio.Imponibile1 = mas1;
                    decimal mas2 = mas1;
                    if (!FunzioniNumeriche.IsNullOrZero(ctr.Massimale2))
                    {
                        mas2 = (decimal)ctr.Massimale2;
                        switch (ente.TipoMassimale)
                        {
                            case "O":
                                mas2 = Math.Round(mas2 * DipendenteCorrente.Buffer[41], 2);
                                break;
                            case "G":
                                mas2 = Math.Round(mas2 * DipendenteCorrente.Buffer[42], 2);
                                break;
                            case "M":
                                break;
                            case "A":
                                mas2 = Math.Round(mas2 / 12, 2);
                                break;
                            default:
                                break;
                        }
                    }
                    mas2 = Math.Round(mas2, 0);
                    if (entiAppoggio.Imponibile > mas2)
                        entiAppoggio.Imponibile2 = mas2 - (decimal?)entiAppoggio.Imponibile1;
                }
            }
            switch (ente.TipoRitenuta)
            {
                // For "I" the stored values are copied as amounts, not as rates, and the bases are
                // cleared. This means the fiscal base below receives zero for NumeroImponibile1.
                case "I"://INPS
                    entiAppoggio.ContributoDipendente1 = ctr.CtrDipendente1;
                    entiAppoggio.ContributoDipendente2 = ctr.CtrDipendente2;
                    entiAppoggio.ContributoAzienda1 = ctr.CtrAzienda1;
                    entiAppoggio.ContributoAzienda2 = ctr.CtrAzienda2;
                    entiAppoggio.Imponibile1 = 0;
                    entiAppoggio.Imponibile2 = 0;
                    break;
                // "O" and "G" treat the stored values as amounts per unit, multiplied by
                // Buffer[41] or Buffer[42]. These amounts are not rounded.
                case "O":
                    entiAppoggio.ContributoDipendente1 = ctr.CtrDipendente1 * DipendenteCorrente.Buffer[41];
                    entiAppoggio.ContributoDipendente2 = ctr.CtrDipendente2 * DipendenteCorrente.Buffer[41];
                    entiAppoggio.ContributoAzienda1 = ctr.CtrAzienda1 * DipendenteCorrente.Buffer[41];
                    entiAppoggio.ContributoAzienda2 = ctr.CtrAzienda2 * DipendenteCorrente.Buffer[41];
                    break;
                case "G":
                    entiAppoggio.ContributoDipendente1 = ctr.CtrDipendente1 * DipendenteCorrente.Buffer[42];
                    entiAppoggio.ContributoDipendente2 = ctr.CtrDipendente2 * DipendenteCorrente.Buffer[42];
                    entiAppoggio.ContributoAzienda1 = ctr.CtrAzienda1 * DipendenteCorrente.Buffer[42];
                    entiAppoggio.ContributoAzienda2 = ctr.CtrAzienda2 * DipendenteCorrente.Buffer[42];
                    break;
                case "P":
                default:
                    if (ctr.CtrDipendente1 != null)
                    {
                        entiAppoggio.NumeroImponibile1 = ente.NumeroImponibile1;
                        // Percent rates are applied to the capped base and rounded to cents.
                        // Example: 3000 at 9.19 gives 275.70.
                        entiAppoggio.ContributoDipendente1 = Math.Round(((decimal)entiAppoggio.Imponibile1 * (decimal)ctr.CtrDipendente1) / 100, 2);
                    }
                    if (ctr.CtrAzienda1 != null)
                    {
                        entiAppoggio.ContributoAzienda1 = Math.Round(((decimal)entiAppoggio.Imponibile1 * (decimal)ctr.CtrAzienda1) / 100, 2);
                    }
                    // Only employer shares of bodies with a CodiceDma are reduced to the
                    // qualification's exemption percentage. The employee shares stay the same.
                    if (!FunzioniNumeriche.IsNullOrZero(entiAppoggio.ContributoAzienda1) && !FunzioniNumeriche.IsNullOrZero(DipendenteCorrente.Qualifica.PercentualeEsenzioneInps) && !String.IsNullOrEmpty(ente.CodiceDma))
                        entiAppoggio.ContributoAzienda1 = Math.Round(((decimal)entiAppoggio.ContributoAzienda1 * (Decimal)DipendenteCorrente.Qualifica.PercentualeEsenzioneInps) / 100, 2);
                    // The second rate applies only when there is a surplus above the first
                    // ceiling.
                    if (ctr.CtrDipendente2 != null && entiAppoggio.Imponibile2 != null && entiAppoggio.Imponibile2 != 0)
                    {
                        entiAppoggio.NumeroImponibile2 = ente.NumeroImponibile2;
                        entiAppoggio.ContributoDipendente2 = Math.Round(((decimal)entiAppoggio.Imponibile2 * (decimal)ctr.CtrDipendente2) / 100, 2);
                    }
                    if (ctr.CtrAzienda2 != null && entiAppoggio.Imponibile2 != null && entiAppoggio.Imponibile2 != 0)
                    {
                        entiAppoggio.ContributoAzienda2 = Math.Round(((decimal)entiAppoggio.Imponibile2 * (decimal)ctr.CtrAzienda2) / 100, 2);
                    }
                    if (!FunzioniNumeriche.IsNullOrZero(entiAppoggio.ContributoAzienda2) && !FunzioniNumeriche.IsNullOrZero(DipendenteCorrente.Qualifica.PercentualeEsenzioneInps) && !String.IsNullOrEmpty(ente.CodiceDma))
                        entiAppoggio.ContributoAzienda2 = Math.Round(((decimal)entiAppoggio.ContributoAzienda2 * (Decimal)DipendenteCorrente.Qualifica.PercentualeEsenzioneInps) / 100, 2);
                    break;
            }
            //Controllo sugli importi
            decimal? contributoDipendente1 = FunzioniNumeriche.AggiungiValore(ctr.CtrDipendente1, ctr.CtrAzienda1);
            // The base numbers are set again whenever the body has any rate, even for "I", "O" and
            // "G" types that skipped the block above.
            if (!FunzioniNumeriche.IsNullOrZero(contributoDipendente1) && ente.NumeroImponibile1 != 0)
                entiAppoggio.NumeroImponibile1 = (Byte)ente.NumeroImponibile1;
            decimal? contributoDipendente2 = FunzioniNumeriche.AggiungiValore(ctr.CtrDipendente2, ctr.CtrAzienda2);
            if (!FunzioniNumeriche.IsNullOrZero(contributoDipendente2) && ente.NumeroImponibile2 != null && ente.NumeroImponibile2 != 0)
                entiAppoggio.NumeroImponibile2 = (Byte)ente.NumeroImponibile2;
            decimal? contributoAzienda = 0;
            contributoAzienda = FunzioniNumeriche.AggiungiValore(contributoAzienda, entiAppoggio.ContributoAzienda1);
            contributoAzienda = FunzioniNumeriche.AggiungiValore(contributoAzienda, entiAppoggio.ContributoAzienda2);
            // Base number 3 with a CodiceDma or an ENPALS qualification marks slot 3 of
            // swritenuteelam.
            if (ente.NumeroImponibile1 == 3)
            {
                if (!String.IsNullOrEmpty(ente.CodiceDma) || !String.IsNullOrEmpty(DipendenteCorrente.Qualifica.CodiceEnpals))
                    appoggio.swritenuteelam[3] = true;
            }
            // This overwrites the shared base slot with the capped value, so later bodies that
            // read the same NumeroImponibile1 see the capped base, not the original one.
            appoggio.imponibilisociali[1, ente.NumeroImponibile1] = (decimal)entiAppoggio.Imponibile1;
            if (entiAppoggio.ContributoDipendente1 != null && ente.swEsclusioneImponibileFiscale != true)
                appoggio.ritenutprinevani[1, ente.NumeroImponibile1] = (decimal)entiAppoggio.ContributoDipendente1;
            if (entiAppoggio.ContributoDipendente2 != null && ente.NumeroImponibile2 != null && ente.swEsclusioneImponibileFiscale != true)
            {
                appoggio.imponibilisociali[1, (int)ente.NumeroImponibile2] = (decimal)entiAppoggio.Imponibile2;
                appoggio.ritenutprinevani[1, (int)ente.NumeroImponibile2] = (decimal)entiAppoggio.ContributoDipendente2;
            }
            // The solidarity levy is 10% of the total employer share, added to the payslip footer.
            // Example: 250.00 gives 25.00.
            if (ente.swSoggettaSolidarieta == true && !FunzioniNumeriche.IsNullOrZero(contributoAzienda))
            {
                if (CedolinoCorrente.Piede.ContributoSolidarieta == null)
                    CedolinoCorrente.Piede.ContributoSolidarieta = 0;
                CedolinoCorrente.Piede.ContributoSolidarieta = CedolinoCorrente.Piede.ContributoSolidarieta + Math.Round(((decimal)contributoAzienda * 10) / 100, 2);
            }
            if (ente.swEnteAssistenziale == true)
            {
                // The welfare amount is the sum of the employer and employee shares, minus any
                // relief. The third shares and the reliefs are never set here, so they only count
                // if the object already holds them.
                decimal importoCtrAssistenziale = 0;
                if (entiAppoggio.ContributoAzienda1 != null)
                    importoCtrAssistenziale += (decimal)entiAppoggio.ContributoAzienda1;
                if (entiAppoggio.ContributoAzienda2 != null)
                    importoCtrAssistenziale += (decimal)entiAppoggio.ContributoAzienda2;
                if (entiAppoggio.ContributoAzienda3 != null)
                    importoCtrAssistenziale += (decimal)entiAppoggio.ContributoAzienda3;
                if (entiAppoggio.ContributoDipendente1 != null)
                    importoCtrAssistenziale += (decimal)entiAppoggio.ContributoDipendente1;
                if (entiAppoggio.ContributoDipendente2 != null)
                    importoCtrAssistenziale += (decimal)entiAppoggio.ContributoDipendente2;
                if (entiAppoggio.ContributoDipendente3 != null)
                    importoCtrAssistenziale += (decimal)entiAppoggio.ContributoDipendente3;
                //Prima di aggiungerle bisogna detrarre tutto il resto, perchè inizialmente i contributi possono essere messi
                //anche come spesa del datore, quindi tutto indetraibile, e solo dopo averlo tolto da li spostarlo qui
                if (entiAppoggio.Agevolazione1 != null)
                    importoCtrAssistenziale -= (decimal)entiAppoggio.Agevolazione1;
                if (entiAppoggio.Agevolazione2 != null)
                    importoCtrAssistenziale -= (decimal)entiAppoggio.Agevolazione2;
                //Metto un controllo sul tetto dei contributi assistenziali quindi se supera il tetto tolgo alla fonte
                decimal importoStorico = DatoStorico(StoricoCedoliniFiscale, "ContributoAssistenziale") + FunzioniNumeriche.ToDecimal(CedolinoCorrente.Piede.ContributoAssistenziale);
                // Checks against the yearly cap: amounts from earlier fiscal payslips plus the
                // footer so far, plus this line. Any part over the cap goes back into the taxable
                // base. Example: cap 3615.20, stored 3500, this line 200 means 84.80 becomes
                // taxable and 115.20 stays deductible.
                if (importoCtrAssistenziale + importoStorico > DatiVigenti.MassimaleContributiAssistenziali)
                {
                    // This shows a modal message, so the calculation waits for the user on every
                    // line that goes over the cap.
                    MessageBox.Show("Superamento tetto annuale oneri deducibili per contributi assistenziali!");
                    //Se ho già raggiunto e superato il tetto tolgo tutto da tassare
                    if (importoStorico >= DatiVigenti.MassimaleContributiAssistenziali)
                    {
                        appoggio.imponibilifiscali[1] += importoCtrAssistenziale;
                        importoCtrAssistenziale = 0;
                    }
                    else
                    {
                        decimal importoRest = DatiVigenti.MassimaleContributiAssistenziali - importoStorico;
                        appoggio.imponibilifiscali[1] += importoCtrAssistenziale - importoRest;
                        importoCtrAssistenziale = importoRest;
                    }
                }
                if (CedolinoCorrente.Piede.ContributoAssistenziale == null)
                    CedolinoCorrente.Piede.ContributoAssistenziale = 0;
                CedolinoCorrente.Piede.ContributoAssistenziale = CedolinoCorrente.Piede.ContributoAssistenziale + importoCtrAssistenziale;
            }
            // The line is added even when all bridator amounts are zero or null.
            CedolinoCorrente.Enti.Add(entiAppoggio);
        }
    }
}

namespace CalcoloCedolini.VVModel
{
    using System;
    using System.Linq;
    using System.Windows;
    using System.Windows.Controls;
    using System.ComponentModel;
    using Presenze.VVModel;
    using Presenze;
    using Libreria;
    using CalcoloCedolini.Model;
    public partial class CalcoloCedoliniVVM : INotifyPropertyChanged
    {
        /// <summary>
        /// Computes employee social-security contributions for the current payslip from the taxable
        /// amounts in appoggio and writes them to the payslip's entity rows and footer. Order
        /// matters: the contribution minimum is applied first, then the negative-base correction,
        /// then the per-row deductions, then the IVS ceiling. Construction-fund levies and the
        /// reduced-tax bonus and tip amounts follow after those.
        /// </summary>
        private void CalcoloContributiNormali(AppoggioImponibili appoggio)
        {
            // bft is passed as the last argument of the correction entry added when the INPS base
            // goes negative.
            int bft = 1;
            // bfu is the 120-hour floor used for the construction fund-hours calculation below.
            int bfu = 120;
            // bfv divides the fsn amount, so CtrAltro4Azienda is read as a percentage.
            int bfv = 100;
            // bfw is the flat Prevedi contribution used for apprentices from April 2022 onward.
            int bfw = 13;
            // bfx divides the Prevedi amount on thirteenth and fourteenth month pay, spreading one
            // monthly contribution over twelve.
            int bfx = 12;

            // IMPONIBILE SOCIALE minimo contributivo
            if ((!string.IsNullOrEmpty(DipendenteCorrente.Qualifica.TipoMinimale) || !Libreria.FunzioniNumeriche.IsNullOrZero(DipendenteCorrente.Rapportolavorovarianti.MinimaleContrattuale)) 
                && !appoggio.swammalato 
                && CedolinoCorrente.Piede.swMancatoRispettoMinimale != true)
            {
                // The minimum per day, or per hour when proportional. A contractual minimum on the
                // employment variant takes precedence over the qualification's minimum type.
                decimal min;

                if (!Libreria.FunzioniNumeriche.IsNullOrZero(DipendenteCorrente.Rapportolavorovarianti.MinimaleContrattuale))
                {
                    // IsNullOrZero was checked just above, so the ?? 0 is never used here.
                    min = DipendenteCorrente.Rapportolavorovarianti.MinimaleContrattuale ?? 0;
                }
                else
                {
                    // TipoMinimale picks the statutory minimum: "5", "4", "3" and "2" each select
                    // a specific table value. Any other value, including empty, falls back to the
                    // general INPS minimum.
                    if (DipendenteCorrente.Qualifica.TipoMinimale == "5")
                        min = DatiVigenti.MinimaleAgricoliImpiegati;
                    else if (DipendenteCorrente.Qualifica.TipoMinimale == "4")
                        min = DatiVigenti.MinimaleDirigente;
                    else if (DipendenteCorrente.Qualifica.TipoMinimale == "3")
                        min = DatiVigenti.MinimaleSoci;
                    else if (DipendenteCorrente.Qualifica.TipoMinimale == "2")
                        min = DatiVigenti.MinimaleAgricoli;
                    else
                        min = DatiVigenti.MinimaleINPS;
                }

                // Part-time employees, and contribution types starting with G or H, get an hourly
                // minimum instead of a daily one.
                bool swProporzionale = false;
                if (DipendenteCorrente.PercentualePartTime != 100)
                    swProporzionale = true;
                if (!string.IsNullOrEmpty(DipendenteCorrente.Qualifica.TipoContribuzione) && (DipendenteCorrente.Qualifica.TipoContribuzione.StartsWith("G") || DipendenteCorrente.Qualifica.TipoContribuzione.StartsWith("H")))
                    swProporzionale = true;

                // mintot stays 0 when the needed hours or days are null. In that case the minimum
                // is skipped entirely, not enforced as zero.
                decimal mintot = 0;
                if (swProporzionale)
                {
                    // The daily minimum becomes an hourly one over a six-day week. Example: min
                    // 50, 40 weekly hours gives 50*6/40 = 7.50 per hour. 100 paid hours then gives
                    // mintot 750.
                    if (CedolinoCorrente.OreRetribuite != null)
                    {
                        // Weekly hours default to 40. The contract value overrides the default,
                        // and the employment variant overrides both.
                        decimal orecontr = 40;
                        if (DipendenteCorrente.Contratto.OreSettimanali != null)
                            orecontr = DipendenteCorrente.Contratto.OreSettimanali ?? 40;
                        if (DipendenteCorrente.Rapportolavorovarianti.OreSettimanali != null)
                            orecontr = DipendenteCorrente.Rapportolavorovarianti.OreSettimanali ?? 40;

                        min = Math.Round((min * 6) / orecontr, 2);
                        mintot = Math.Round(min * (CedolinoCorrente.OreRetribuite ?? 0), 0);
                    }
                }
                else
                {
                    // Full-time example: a daily minimum of 50 times 26 paid days gives mintot
                    // 1300.
                    if (CedolinoCorrente.GiorniRetribuiti != null)
                        mintot = Math.Round(min * (CedolinoCorrente.GiorniRetribuiti ?? 0), 0);
                }

                if (mintot != 0)
                {
                    // Construction employees are never raised to the minimum here.
                    if (!DipendenteCorrente.Contratto.swEdilizia)
                    {
                        // A zero base is left at zero, so a month with no pay is not raised to the
                        // minimum.
                        if (appoggio.imponibilisociali[1, 1] < mintot && appoggio.imponibilisociali[1, 1] != 0)
                        {
                            // The adjustment is skipped when a fringe-benefit recovery is present.
                            if (CedolinoCorrente.Piede.RecuperoFringeBenefits == 0)
                            {
                                // The warning is suppressed during gross-from-net calculation,
                                // since that runs this method repeatedly.
                                if (!swCalcolaLordodaNetto)
                                    MessageBox.Show("Adeguamento al minimale contributivo", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Warning);
                                appoggio.imponibilisociali[1, 1] = mintot;
                            }
                        }
                    }
                }
            }

            // The INPS base is always rounded to whole units, even when no minimum was applied.
            appoggio.imponibilisociali[1, 1] = Math.Round(appoggio.imponibilisociali[1, 1], 0);

            // GESTIONE INPS ==
            if (appoggio.imponibilisociali[1, 1] < 0 && CedolinoCorrente.Piede.RecuperoFringeBenefits == 0)
            {
                // A negative base is moved out as a correction entry. The same amount is added
                // back to the taxable income and gross pay and recorded as AnticipoMalattia.
                // Example: a base of -120 becomes 0, and 120 is added to both totals.
                MessageBox.Show("ATTENZIONE! Imponibile INPS negativo! Creata scrittura di correzione!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Warning);
                decimal q3 = appoggio.imponibilisociali[1, 1] * -1;
                AggiungiVoceCorpoAutomatica("M", 17, q3, bft);
                appoggio.imponibilisociali[1, 1] = 0;
                appoggio.imponibilifiscali[1] += q3;
                appoggio.competenzelorde += q3;

                CedolinoCorrente.Piede.AnticipoMalattia = q3;
            }
            // FINE GESTIONE INPS ==

            // INTEGRAZIONE IVS AGGIUNTIVO
            decimal massimaleivs = DatiVigenti.LimiteIvsAggiuntivo;

            // Monthly share of the additional IVS threshold, used when the employee is flagged for
            // month-by-month calculation.
            decimal i_calcolomensileivsagg = Math.Round(DatiVigenti.LimiteIvsAggiuntivo / 12, 0);
            // Year-to-date social base and additional-IVS base, including earlier employment
            // relationships. Both are used for the cumulative threshold check.
            decimal im_soc = DatoStorico(StoricoCedolini, "ImponibilprineVane") + DatoRapportiPrecedenti("ImponibilprineVane");
            decimal im_ivsagg = DatoStorico(StoricoCedolini, "ImponibileIvsAggiuntivo") + DatoRapportiPrecedenti("ImponibileIvsAggiuntivo");

            // Listed tax codes have their IVS ceiling lifted to 999999, which effectively disables
            // the ceiling cut below.
            decimal maxivs = DatiVigenti.MassimaleIvs;
            if (DipendenteCorrente.Anagrafica.CodiceFiscale == "ZZZZZZ00A01Z001A" || DipendenteCorrente.Anagrafica.CodiceFiscale == "ZZZZZZ00A01Z002A" ||
                DipendenteCorrente.Anagrafica.CodiceFiscale == "ZZZZZZ00A01Z003A" || DipendenteCorrente.Anagrafica.CodiceFiscale == "ZZZZZZ00A01Z004A" ||
                DipendenteCorrente.Anagrafica.CodiceFiscale == "ZZZZZZ00A01Z005A" || DipendenteCorrente.Anagrafica.CodiceFiscale == "ZZZZZZ00A01Z006A" ||
                DipendenteCorrente.Anagrafica.CodiceFiscale == "ZZZZZZ00A01Z007A" || DipendenteCorrente.Anagrafica.CodiceFiscale == "ZZZZZZ00A01Z008A" || 
                DipendenteCorrente.Anagrafica.CodiceFiscale == "ZZZZZZ00A01Z009A") 
                maxivs = 999999;

            // Employee deductions are computed only when an employee rate is set.
            if (DipendenteCorrente.Qualifica.Contributi.CtrLavoratore != null && DipendenteCorrente.Qualifica.Contributi.CtrLavoratore != 0)
            {
                if (Libreria.FunzioniNumeriche.ToDecimal(CedolinoCorrente.OreAssenzaEdiliSoggette) != 0)
                {
                    switch (DipendenteCorrente.EnteEdile.CassaEdile.TipoAutomatismoAssenze) 
                    {
                        case "I":
                        case "A":
                            appoggio.imponibilisociali[1, 1] += Math.Round(Libreria.FunzioniNumeriche.ToDecimal(CedolinoCorrente.OreAssenzaEdiliSoggette) * DipendenteCorrente.Minimi.RetribuzioneOraria * 1.2345M, 2);
                            break;

                        default:
                            break;
                    }
                }

                // This adds non-subject absence hours to the base in the same way. It applies only
                // to the 834 licence, sickness type O construction workers, and a fund whose
                // IdProvincia is 65.
                if (InfoGlobali.LicenzaUso == "834" && DipendenteCorrente.Contratto.swEdilizia && 
                    DipendenteCorrente.Qualifica.TipoMalattia == "O" && DipendenteCorrente.EnteEdile != null && 
                    DipendenteCorrente.EnteEdile.CassaEdile != null && 
                    !string.IsNullOrEmpty(DipendenteCorrente.EnteEdile.CassaEdile.TipoAutomatismoAssenze) && 
                    DipendenteCorrente.EnteEdile.CassaEdile.IdProvincia == 65 &&
                    Libreria.FunzioniNumeriche.ToDecimal(CedolinoCorrente.OreAssenzaEdiliNonSoggette) != 0)
                {
                    // The row is rounded to whole units again in the loop below.
                    appoggio.imponibilisociali[1, 1] += Math.Round(Libreria.FunzioniNumeriche.ToDecimal(CedolinoCorrente.OreAssenzaEdiliNonSoggette) * DipendenteCorrente.Minimi.RetribuzioneOraria * 1.2345M, 2);
                }

                // Rows 1 to 6 of imponibilisociali are the INPS contribution bases. Row 7 is kept
                // for the construction fund.
                for (int i = 1; i <= 6; i++)
                {
                    if (appoggio.imponibilisociali[i, 1] != 0)
                    {
                        appoggio.imponibilisociali[i, 1] = Math.Round(appoggio.imponibilisociali[i, 1], 0);
                        // Example: a base of 2000 at a 9.19 rate gives a deduction of 183.80.
                        appoggio.ritenutprinevani[i, 1] = Math.Round(appoggio.imponibilisociali[i, 1] * (DipendenteCorrente.Qualifica.Contributi.CtrLavoratore ?? 0) / 100, 2);

                        // INIZIO NUOVA GESTIONE IVS AGG
                        if (DipendenteCorrente.RapportoLavoro.swCtrIvsAggiuntivoMese ?? false)
                        {
                            // Month-by-month mode: the excess over one twelfth of the yearly limit
                            // is accumulated, with one percent charged on it. The deduction is
                            // recomputed from the running total, so it can also cover rows already
                            // counted.
                            if (appoggio.imponibilisociali[i, 1] > i_calcolomensileivsagg)
                            {
                                CedolinoCorrente.Piede.ImponibileIvsAggiuntivo = Libreria.FunzioniNumeriche.AggiungiValore(CedolinoCorrente.Piede.ImponibileIvsAggiuntivo, appoggio.imponibilisociali[i, 1] - i_calcolomensileivsagg);
                                CedolinoCorrente.Piede.RitenuteIvsAggiuntivo = Libreria.FunzioniNumeriche.AggiungiValore(CedolinoCorrente.Piede.RitenuteIvsAggiuntivo, Math.Round((CedolinoCorrente.Piede.ImponibileIvsAggiuntivo ?? 0) / 100, 2));
                            }
                        }
                        else
                        {
                            // Cumulative mode: once the year-to-date base passes the threshold,
                            // the excess is capped at the IVS ceiling. Additional IVS already
                            // charged this year is subtracted, and so is any collaboration income
                            // above the threshold.
                            im_soc = Convert.ToDecimal(im_soc + appoggio.imponibilisociali[i, 1]);

                            if (im_soc > massimaleivs)
                            {
                                if (im_soc > maxivs) 
                                    im_soc = maxivs;

                                decimal im_col = DatoStorico(StoricoCedolini, "ImponibileCollaborazione");
                                // Example: with a threshold of 50000, im_soc 52000 and im_ivsagg
                                // 1500, this month's additional base is 500 and the deduction is
                                // 5.00.
                                CedolinoCorrente.Piede.ImponibileIvsAggiuntivo = Convert.ToDecimal(im_soc - massimaleivs - im_ivsagg);
                                if (im_col != 0)
                                    if (im_col - massimaleivs > 0)
                                        CedolinoCorrente.Piede.ImponibileIvsAggiuntivo = CedolinoCorrente.Piede.ImponibileIvsAggiuntivo - (im_col - massimaleivs);
                                CedolinoCorrente.Piede.RitenuteIvsAggiuntivo = Math.Round((CedolinoCorrente.Piede.ImponibileIvsAggiuntivo ?? 0) / 100, 2);
                            }
                        }


                        // All rows 1 to 6 accumulate into a single INPS entity row numbered 1,
                        // which is created on first use.
                        var x1 = CedolinoCorrente.Enti.FirstOrDefault(x => x.Tipo == "I" && x.NumeroImponibile1 == 1);
                        if (x1 == null)
                        {
                            x1 = new Model.Cedolinienti();
                            x1.Tipo = "I";
                            x1.NumeroImponibile1 = 1;
                            CedolinoCorrente.Enti.Add(x1);
                        }
                        x1.Imponibile1 = Libreria.FunzioniNumeriche.AggiungiValore(x1.Imponibile1, appoggio.imponibilisociali[i, 1]);
                        x1.ContributoDipendente1 = Libreria.FunzioniNumeriche.AggiungiValore(x1.ContributoDipendente1, appoggio.ritenutprinevani[i, 1]);

                        // FINE NUOVA GESTIONE IVS AGG
                    }
                }

                // QUA IL MASSIMALE IVS
                if ((DipendenteCorrente.Qualifica.QualificaAssicurativa == "3" || 
                    DipendenteCorrente.Qualifica.QualificaAssicurativa == "9" ||
                    (DipendenteCorrente.RapportoLavoro.swCtrIvsAggiuntivoMese ?? false)) &&
                    (Libreria.FunzioniNumeriche.IsNullOrZero(DipendenteCorrente.RapportoLavoro.DataIscrizionePrevidenzaObbligatoria) ||
                    DipendenteCorrente.RapportoLavoro.DataIscrizionePrevidenzaObbligatoria > new DateTime(1995, 12, 31)))
                {
                    // The ceiling applies only to insurance qualifications 3 and 9 or to
                    // month-mode employees. They must also have no enrolment date or one after
                    // 1995.
                    decimal im_sociale = DatoStorico(StoricoCedolini, "ImponibilprineVane") + DatoRapportiPrecedenti("ImponibilprineVane");
                    decimal im_sonda = 0;
                    for (int ig = 1; ig <= 6; ig++)
                        im_sonda += appoggio.imponibilisociali[ig, 1];
                    if (im_sociale + im_sonda > maxivs)
                    {
                        Model.Cedolinienti q2 = CedolinoCorrente.Enti.FirstOrDefault(x => x.Tipo == "I" && x.NumeroImponibile1 == 1);
                        if (q2 == null)
                        {
                            q2 = new Model.Cedolinienti();
                            q2.Tipo = "I";
                            q2.NumeroImponibile1 = 1;
                            CedolinoCorrente.Enti.Add(q2);
                        }
                        // Once the ceiling is already exceeded from earlier months, the whole
                        // month's base moves to Imponibile2 with no deduction.
                        if (im_sociale > maxivs)
                        {
                             q2.Imponibile2 = im_sonda;
                             q2.ContributoDipendente2 = 0;
                             q2.Imponibile1 = 0;
                             q2.ContributoDipendente1 = 0;
                             CedolinoCorrente.Piede.ImponibileEccedenteMassimale = q2.Imponibile2;
                             appoggio.ritenutprinevani[1, 1] = 0;
                        }
                        else
                        {
                            // Otherwise only the excess is moved to Imponibile2, and the
                            // deductions are reduced in proportion. Example: ceiling 100000,
                            // year-to-date 99000, this month 3000. The excess is 2000, so 2/3 of
                            // the deduction moves out.
                            decimal vvimp = im_sociale + im_sonda - maxivs;
                            // This divides by Imponibile1 and assumes it is non-zero, which holds
                            // when the INPS row received this month's base.
                            decimal vvcontr = Libreria.FunzioniNumeriche.Arrotonda(((q2.ContributoDipendente1 * vvimp) / q2.Imponibile1) ?? 0, 2);

                            q2.Imponibile2 = vvimp;
                            q2.ContributoDipendente2 = 0;
                            CedolinoCorrente.Piede.ImponibileEccedenteMassimale = vvimp;

                            // The working deduction is reduced by the same share before
                            // Imponibile1 changes, so both use the original base.
                            appoggio.ritenutprinevani[1, 1] = appoggio.ritenutprinevani[1, 1] - Libreria.FunzioniNumeriche.Arrotonda(((appoggio.ritenutprinevani[1, 1] * vvimp) / q2.Imponibile1) ?? 0, 2);
                            q2.Imponibile1 = q2.Imponibile1 - vvimp;
                            q2.ContributoDipendente1 = q2.ContributoDipendente1 - vvcontr;
                        }
                        MessageBox.Show("ATTENZIONE! Superamento massimale IVS!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Warning);
                    }
                }
            }


            // Voci di bilancio specifiche dei dipendenti dell'edilizia (CASSA EDILE)
            if (DipendenteCorrente.Contratto.swEdilizia && DipendenteCorrente.Qualifica.TipoMalattia == "O")
            {
                // These fund contributions stay null unless computed, so unset amounts are stored
                // as null rather than zero.
                decimal? contributoaggiuntivo2 = null;
                decimal? contribcessazione_ape = null;
                decimal? fsn = null;

                // An empty fund object stands in when none is linked, so the Contributi check
                // below simply skips.
                Casseedili casseedili = new Casseedili();
                if (DipendenteCorrente.EnteEdile != null && DipendenteCorrente.EnteEdile.CassaEdile != null)
                    casseedili = DipendenteCorrente.EnteEdile.CassaEdile;

                decimal q4 = 0;

                Casseediliminimi cassaedilimin = null;
                if (casseedili.Contributi != null)
                {
                    // Uses the latest fund rate set whose effective date is on or before the
                    // employee's start date.
                    Casseedilicontributi cassaedilicontr = casseedili.Contributi.Where(x => x.Decorrenza <= DipendenteCorrente.datainizio).OrderBy(o => o.Decorrenza).LastOrDefault();
                    if (cassaedilicontr != null)
                    {
                        cassaedilimin = casseedili.Minimi.FirstOrDefault(x => x.CodiceLivello == DipendenteCorrente.Livello);

                        if (cassaedilimin != null && cassaedilimin.MinimoConvenzionale > 0)
                        {
                            // Construction base: worked, holiday and subject absence hours times
                            // the conventional minimum of the level.
                            decimal val = Libreria.FunzioniNumeriche.ToDecimal(CedolinoCorrente.OreLavorate) +
                                                Libreria.FunzioniNumeriche.ToDecimal(CedolinoCorrente.OreFestivita) +
                                                Libreria.FunzioniNumeriche.ToDecimal(CedolinoCorrente.OreAssenzaEdiliSoggette);
                            appoggio.imponibilisociali[7, 1] = Math.Round(val * cassaedilimin.MinimoConvenzionale.Value, 2);
                        }

                        // Subject absence hours are also added at the plain hourly rate, on top of
                        // the hours already counted above.
                        if (Libreria.FunzioniNumeriche.ToDecimal(CedolinoCorrente.OreAssenzaEdiliSoggette) != 0)
                        {
                            appoggio.imponibilisociali[7, 1] += Math.Round(Libreria.FunzioniNumeriche.ToDecimal(CedolinoCorrente.OreAssenzaEdiliSoggette) * DipendenteCorrente.Minimi.RetribuzioneOraria, 2);
                        }

                        // When every component uses the construction base, type "E" or unset, a
                        // single total employee rate applies. Otherwise each component uses bridator
                        // own base: "P" is the INPS base and "C" is the construction base
                        // increased by 1.2345.
                        if ((cassaedilicontr.CtrQuoteProvincialiImponibile == null || cassaedilicontr.CtrQuoteProvincialiImponibile == "E") &&
                            (cassaedilicontr.CtrQuoteNazionaliImponibile == null || cassaedilicontr.CtrQuoteNazionaliImponibile == "E") &&
                            (cassaedilicontr.CtrCassaEdileImponibile == null || cassaedilicontr.CtrCassaEdileImponibile == "E"))
                        {
                            appoggio.ritenutprinevani[7, 1] = Math.Round((appoggio.imponibilisociali[7, 1] * (cassaedilicontr.CtrDipendenteCtrTot ?? 0)) / 100, 2);
                        }
                        else
                        {
                            if (cassaedilicontr.CtrCassaEdileImponibile == "C" || cassaedilicontr.CtrQuoteProvincialiImponibile == "C" || cassaedilicontr.CtrQuoteNazionaliImponibile == "C")
                            {
                                appoggio.imponibilisociali[7, 2] = Libreria.FunzioniNumeriche.Arrotonda(appoggio.imponibilisociali[7, 1] *
                                    1.2345M,
                                        2);
                            }

                            decimal qqimp = appoggio.imponibilisociali[7, 1];
                            if (cassaedilicontr.CtrCassaEdileImponibile == "P") qqimp = appoggio.imponibilisociali[1, 1];
                            if (cassaedilicontr.CtrCassaEdileImponibile == "C") qqimp = appoggio.imponibilisociali[7, 2];
                            // Null rates are stored back as 0 on the rate record, which changes
                            // the shared object.
                            if (cassaedilicontr.CtrCassaEdileDipendente == null) cassaedilicontr.CtrCassaEdileDipendente = 0;
                            appoggio.ritenutprinevani[7, 1] = Math.Round((qqimp * cassaedilicontr.CtrCassaEdileDipendente ?? 0) / 100, 2);

                            qqimp = appoggio.imponibilisociali[7, 1];
                            if (cassaedilicontr.CtrQuoteProvincialiImponibile == "P") qqimp = appoggio.imponibilisociali[1, 1];
                            if (cassaedilicontr.CtrQuoteProvincialiImponibile == "C") qqimp = appoggio.imponibilisociali[7, 2];
                            if (cassaedilicontr.CtrQuoteProvincialiDipendente == null) cassaedilicontr.CtrQuoteProvincialiDipendente = 0;
                            appoggio.ritenutprinevani[7, 1] += Math.Round((qqimp * cassaedilicontr.CtrQuoteProvincialiDipendente ?? 0) / 100, 2);

                            qqimp = appoggio.imponibilisociali[7, 1];
                            if (cassaedilicontr.CtrQuoteNazionaliImponibile == "P") qqimp = appoggio.imponibilisociali[1, 1];
                            if (cassaedilicontr.CtrQuoteNazionaliImponibile == "C") qqimp = appoggio.imponibilisociali[7, 2];
                            if (cassaedilicontr.CtrQuoteNazionaliDipendente == null) cassaedilicontr.CtrQuoteNazionaliDipendente = 0;
                            appoggio.ritenutprinevani[7, 1] += Math.Round((qqimp * cassaedilicontr.CtrQuoteNazionaliDipendente ?? 0) / 100, 2);
                        }

                        // The company total rate minus the share kept in the FSN field from June
                        // 2019 onward, plus the apprentice rate where it applies. Components
                        // billed on the P or C bases are then moved out of the total into their
                        // own groups.
                        decimal? contribcessazione = cassaedilicontr.CtrAziendaCtrTot;
                        if (AnnoCorrente > 2019 || (AnnoCorrente == 2019 && MeseCorrente > 5))
                            contribcessazione = Libreria.FunzioniNumeriche.SottraiValore(contribcessazione, cassaedilicontr.CtrAltro4Azienda);
                        if (LibreriaPaghe.Varie.swApprendista(DipendenteCorrente.Qualifica.QualificaAssicurativa))
                        {
                            switch (DipendenteCorrente.Contratto.TipoEdilizia)
                            {
                                case "02":
                                    contribcessazione = Libreria.FunzioniNumeriche.AggiungiValore(contribcessazione, cassaedilicontr.CtrApprendistiArtigiani);
                                    break;
                                default:
                                    contribcessazione = Libreria.FunzioniNumeriche.AggiungiValore(contribcessazione, cassaedilicontr.CtrApprendistiIndustria);
                                    break;
                            }
                        }

                        if (!Libreria.FunzioniNumeriche.IsNullOrZero(contribcessazione))
                        {
                            decimal? contribcessazione_cassa = 0;
                            decimal? contribcessazione_naz = 0;
                            if (cassaedilicontr.CtrCassaEdileImponibile == "P")
                            {
                                contribcessazione = Libreria.FunzioniNumeriche.SottraiValore(contribcessazione, cassaedilicontr.CtrCassaEdileAzienda);
                                contribcessazione_cassa = Libreria.FunzioniNumeriche.AggiungiValore(contribcessazione_cassa, cassaedilicontr.CtrCassaEdileAzienda);
                            }
                            else if (cassaedilicontr.CtrCassaEdileImponibile == "C")
                            {
                                contribcessazione = Libreria.FunzioniNumeriche.SottraiValore(contribcessazione, cassaedilicontr.CtrCassaEdileAzienda);
                                contribcessazione_naz = Libreria.FunzioniNumeriche.AggiungiValore(contribcessazione_naz, cassaedilicontr.CtrCassaEdileAzienda);
                            }
                            if (cassaedilicontr.CtrQuoteProvincialiImponibile == "P")
                            {
                                contribcessazione = Libreria.FunzioniNumeriche.SottraiValore(contribcessazione, cassaedilicontr.CtrQuoteProvincialiAzienda);
                                contribcessazione_cassa = Libreria.FunzioniNumeriche.AggiungiValore(contribcessazione_cassa, cassaedilicontr.CtrQuoteProvincialiAzienda);
                            }
                            else if (cassaedilicontr.CtrQuoteProvincialiImponibile == "C")
                            {
                                contribcessazione = Libreria.FunzioniNumeriche.SottraiValore(contribcessazione, cassaedilicontr.CtrQuoteProvincialiAzienda);
                                contribcessazione_naz = Libreria.FunzioniNumeriche.AggiungiValore(contribcessazione_naz, cassaedilicontr.CtrQuoteProvincialiAzienda);
                            }
                            if (cassaedilicontr.CtrQuoteNazionaliImponibile == "P")
                            {
                                contribcessazione = Libreria.FunzioniNumeriche.SottraiValore(contribcessazione, cassaedilicontr.CtrQuoteNazionaliAzienda);
                                contribcessazione_cassa = Libreria.FunzioniNumeriche.AggiungiValore(contribcessazione_cassa, cassaedilicontr.CtrQuoteNazionaliAzienda);
                            }
                            else if (cassaedilicontr.CtrQuoteNazionaliImponibile == "C")
                            {
                                contribcessazione = Libreria.FunzioniNumeriche.SottraiValore(contribcessazione, cassaedilicontr.CtrQuoteNazionaliAzienda);
                                contribcessazione_naz = Libreria.FunzioniNumeriche.AggiungiValore(contribcessazione_naz, cassaedilicontr.CtrQuoteNazionaliAzienda);
                            }
                            if (cassaedilicontr.CtrApeImponibile == "P")
                            {
                                contribcessazione = Libreria.FunzioniNumeriche.SottraiValore(contribcessazione, cassaedilicontr.CtrApeAzienda);
                                contribcessazione_cassa = Libreria.FunzioniNumeriche.AggiungiValore(contribcessazione_cassa, cassaedilicontr.CtrApeAzienda);
                            }
                            else if (cassaedilicontr.CtrApeImponibile == "C")
                            {
                                contribcessazione = Libreria.FunzioniNumeriche.SottraiValore(contribcessazione, cassaedilicontr.CtrApeAzienda);
                                contribcessazione_naz = Libreria.FunzioniNumeriche.AggiungiValore(contribcessazione_naz, cassaedilicontr.CtrApeAzienda);
                            }
                            if (cassaedilicontr.CtrApesImponibile == "P")
                            {
                                contribcessazione = Libreria.FunzioniNumeriche.SottraiValore(contribcessazione, cassaedilicontr.CtrApesAzienda);
                                contribcessazione_cassa = Libreria.FunzioniNumeriche.AggiungiValore(contribcessazione_cassa, cassaedilicontr.CtrApesAzienda);
                            }
                            else if (cassaedilicontr.CtrApesImponibile == "C")
                            {
                                contribcessazione = Libreria.FunzioniNumeriche.SottraiValore(contribcessazione, cassaedilicontr.CtrApesAzienda);
                                contribcessazione_naz = Libreria.FunzioniNumeriche.AggiungiValore(contribcessazione_naz, cassaedilicontr.CtrApesAzienda);
                            }
                            if (cassaedilicontr.CtrFormazioneImponibile == "P")
                            {
                                contribcessazione = Libreria.FunzioniNumeriche.SottraiValore(contribcessazione, cassaedilicontr.CtrFormazioneAzienda);
                                contribcessazione_cassa = Libreria.FunzioniNumeriche.AggiungiValore(contribcessazione_cassa, cassaedilicontr.CtrFormazioneAzienda);
                            }
                            else if (cassaedilicontr.CtrFormazioneImponibile == "C")
                            {
                                contribcessazione = Libreria.FunzioniNumeriche.SottraiValore(contribcessazione, cassaedilicontr.CtrFormazioneAzienda);
                                contribcessazione_naz = Libreria.FunzioniNumeriche.AggiungiValore(contribcessazione_naz, cassaedilicontr.CtrFormazioneAzienda);
                            }
                            if (cassaedilicontr.CtrCptImponibile == "P")
                            {
                                contribcessazione = Libreria.FunzioniNumeriche.SottraiValore(contribcessazione, cassaedilicontr.CtrCptAzienda);
                                contribcessazione_cassa = Libreria.FunzioniNumeriche.AggiungiValore(contribcessazione_cassa, cassaedilicontr.CtrCptAzienda);
                            }
                            else if (cassaedilicontr.CtrCptImponibile == "C")
                            {
                                contribcessazione = Libreria.FunzioniNumeriche.SottraiValore(contribcessazione, cassaedilicontr.CtrCptAzienda);
                                contribcessazione_naz = Libreria.FunzioniNumeriche.AggiungiValore(contribcessazione_naz, cassaedilicontr.CtrCptAzienda);
                            }
                            if (cassaedilicontr.CtrAltro1Imponibile == "P")
                            {
                                contribcessazione = Libreria.FunzioniNumeriche.SottraiValore(contribcessazione, cassaedilicontr.CtrAltro1Azienda);
                                contribcessazione_cassa = Libreria.FunzioniNumeriche.AggiungiValore(contribcessazione_cassa, cassaedilicontr.CtrAltro1Azienda);
                            }
                            else if (cassaedilicontr.CtrAltro1Imponibile == "C")
                            {
                                contribcessazione = Libreria.FunzioniNumeriche.SottraiValore(contribcessazione, cassaedilicontr.CtrAltro1Azienda);
                                contribcessazione_naz = Libreria.FunzioniNumeriche.AggiungiValore(contribcessazione_naz, cassaedilicontr.CtrAltro1Azienda);
                            }
                            if (cassaedilicontr.CtrAltro2Imponibile == "P")
                            {
                                contribcessazione = Libreria.FunzioniNumeriche.SottraiValore(contribcessazione, cassaedilicontr.CtrAltro2Azienda);
                                contribcessazione_cassa = Libreria.FunzioniNumeriche.AggiungiValore(contribcessazione_cassa, cassaedilicontr.CtrAltro2Azienda);
                            }
                            else if (cassaedilicontr.CtrAltro2Imponibile == "C")
                            {
                                contribcessazione = Libreria.FunzioniNumeriche.SottraiValore(contribcessazione, cassaedilicontr.CtrAltro2Azienda);
                                contribcessazione_naz = Libreria.FunzioniNumeriche.AggiungiValore(contribcessazione_naz, cassaedilicontr.CtrAltro2Azienda);
                            }
                            if (cassaedilicontr.CtrAltro3Imponibile == "P")
                            {
                                contribcessazione = Libreria.FunzioniNumeriche.SottraiValore(contribcessazione, cassaedilicontr.CtrAltro3Azienda);
                                contribcessazione_cassa = Libreria.FunzioniNumeriche.AggiungiValore(contribcessazione_cassa, cassaedilicontr.CtrAltro3Azienda);
                            }
                            else if (cassaedilicontr.CtrAltro3Imponibile == "C")
                            {
                                contribcessazione = Libreria.FunzioniNumeriche.SottraiValore(contribcessazione, cassaedilicontr.CtrAltro3Azienda);
                                contribcessazione_naz = Libreria.FunzioniNumeriche.AggiungiValore(contribcessazione_naz, cassaedilicontr.CtrAltro3Azienda);
                            }

                            // Each rate group is applied to bridator own base: E to the construction
                            // base, P to the INPS base and C to the increased base.
                            q4 = Math.Round(appoggio.imponibilisociali[7, 1] * contribcessazione.Value / 100, 2);
                            q4 += Math.Round(appoggio.imponibilisociali[1, 1] * contribcessazione_cassa.Value / 100, 2);
                            q4 += Math.Round(appoggio.imponibilisociali[7, 2] * contribcessazione_naz.Value / 100, 2);

                            if ((AnnoCorrente > 2019 || (AnnoCorrente == 2019 && MeseCorrente > 5)) &&
                                DipendenteCorrente.RapportoLavoro.Stato != "P")
                            {
                                // FSN hours: with hours at another fund, only this payslip's hours
                                // count. Otherwise hours are topped up to at least 120 in total,
                                // minus hours at other funds. Example: 80 here and 20 elsewhere
                                // gives 120 - 20 = 100.
                                decimal? oredacalcolare = null;
                                if (CedolinoCorrente.swOreAltraCassa == true)
                                {
                                    oredacalcolare = CedolinoCorrente.OreLavorate;
                                }
                                else
                                {
                                    decimal? orealtrecasse = provider.GetAltreOreEdiliLavorate(CedolinoCorrente);
                                    oredacalcolare = Libreria.FunzioniNumeriche.AggiungiValore(CedolinoCorrente.OreLavorate, orealtrecasse);

                                    if (oredacalcolare < 120)
                                        oredacalcolare = Libreria.FunzioniNumeriche.SottraiValore(bfu, orealtrecasse);
                                    else
                                        oredacalcolare = Libreria.FunzioniNumeriche.SottraiValore(oredacalcolare, orealtrecasse);
                                }

                                // Licence 686 always uses the hours actually worked.
                                if (InfoGlobali.LicenzaUso == "686")
                                    oredacalcolare = CedolinoCorrente.OreLavorate;

                                fsn = (oredacalcolare * CedolinoCorrente.RetribuzioneOraria) * cassaedilicontr.CtrAltro4Azienda / bfv;
                                fsn = Libreria.FunzioniNumeriche.Arrotonda(Libreria.FunzioniNumeriche.ToDecimal(fsn), 2);
                                q4 = (q4 + fsn).Value;

                            }

                            if (cassaedilicontr.CtrApeAzienda != null &&
                                (AnnoCorrente > 2016 || (AnnoCorrente == 2016 && MeseCorrente >= 5)) &&
                                DipendenteCorrente.RapportoLavoro.Stato != "P")
                            {
                                // The APE base excludes subject absence hours at the hourly rate,
                                // except for IdProvincia 4.
                                decimal? imponibile_ape = appoggio.imponibilisociali[7, 1];
                                if (!Libreria.FunzioniNumeriche.IsNullOrZero(cedolinocorrente.OreAssenzaEdiliSoggette) && !(casseedili.IdProvincia == 4))
                                {
                                    imponibile_ape = imponibile_ape - (DipendenteCorrente.Minimi.RetribuzioneOraria * cedolinocorrente.OreAssenzaEdiliSoggette);
                                }
                                contribcessazione_ape = Math.Round(Libreria.FunzioniNumeriche.ToDecimal(imponibile_ape) * cassaedilicontr.CtrApeAzienda.Value / 100, 2);
                                // The APE minimum applies only without hours at other funds, and
                                // only if the employee was not hired late or dismissed early in
                                // the month and did not have too many absence hours. The day and
                                // hour limits change from April 2019.
                                if (!Libreria.FunzioniNumeriche.IsNullOrZero(cassaedilicontr.ContributoMinimoApe))
                                {
                                    if (Libreria.FunzioniNumeriche.IsNullOrZero(provider.GetAltreOreEdiliLavorate(CedolinoCorrente)))
                                    {
                                        if (contribcessazione_ape < cassaedilicontr.ContributoMinimoApe)
                                        {
                                            bool ctr_minimo_ape = true;
                                            decimal oreapecig = Libreria.FunzioniNumeriche.ToDecimal(CedolinoCorrente.OreCig) + Libreria.FunzioniNumeriche.ToDecimal(CedolinoCorrente.OreMalattia) + Libreria.FunzioniNumeriche.ToDecimal(CedolinoCorrente.OreInfortunio) +
                                                                                                                    Libreria.FunzioniNumeriche.ToDecimal(CedolinoCorrente.OreAltriEventi);
                                            oreapecig = oreapecig + Libreria.FunzioniNumeriche.ToDecimal(CedolinoCorrente.FerieMese) + Libreria.FunzioniNumeriche.ToDecimal(CedolinoCorrente.PermessiMese);
                                            if (AnnoCorrente < 2019 || (AnnoCorrente == 2019 && MeseCorrente < 4))
                                            {
                                                if (DipendenteCorrente.DataAssunzione.Year == AnnoCorrente && DipendenteCorrente.DataAssunzione.Month == MeseCorrente && DipendenteCorrente.DataAssunzione.Day > 15)
                                                    ctr_minimo_ape = false;
                                                if (DipendenteCorrente.DataLicenziamento != null && DipendenteCorrente.DataLicenziamento.Value.Year == AnnoCorrente && DipendenteCorrente.DataLicenziamento.Value.Month == MeseCorrente && DipendenteCorrente.DataLicenziamento.Value.Day < 15)
                                                    ctr_minimo_ape = false;
                                                if (oreapecig > 80) ctr_minimo_ape = false;
                                            }
                                            else
                                            {
                                                if (DipendenteCorrente.DataAssunzione.Year == AnnoCorrente && DipendenteCorrente.DataAssunzione.Month == MeseCorrente && DipendenteCorrente.DataAssunzione.Day > 13)
                                                    ctr_minimo_ape = false;
                                                if (DipendenteCorrente.DataLicenziamento != null && DipendenteCorrente.DataLicenziamento.Value.Year == AnnoCorrente && DipendenteCorrente.DataLicenziamento.Value.Month == MeseCorrente && DipendenteCorrente.DataLicenziamento.Value.Day < 19)
                                                    ctr_minimo_ape = false;
                                                if (oreapecig > 60) ctr_minimo_ape = false;
                                            }

                                            if (ctr_minimo_ape == true)
                                            {
                                                // The shortfall up to the minimum is added to the
                                                // company contribution.
                                                q4 = q4 + (cassaedilicontr.ContributoMinimoApe.Value - contribcessazione_ape.Value);
                                                contribcessazione_ape = cassaedilicontr.ContributoMinimoApe;
                                            }
                                        }
                                    }
                                }
                            }
                        }

                        decimal? ctraz = null;
                        // Association fees apply only for payment types F and S. Both P and C use
                        // the INPS base.
                        switch (AttivitaCorrente.TipoVersamentoANCE)
                        {
                            case "F":
                                ctraz = cassaedilicontr.CtrAssociativiFuoriProvincia;
                                break;

                            case "S":
                                ctraz = cassaedilicontr.CtrAssociativi;
                                break;
                        }
                        if (ctraz != null)
                        {
                            decimal idasso = appoggio.imponibilisociali[7, 1];
                            if (cassaedilicontr.CtrAssociativiImponibile == "P") idasso = appoggio.imponibilisociali[1, 1];
                            if (cassaedilicontr.CtrAssociativiImponibile == "C") idasso = appoggio.imponibilisociali[1, 1];

                            contributoaggiuntivo2 = Math.Round(((idasso * ctraz) / 100) ?? 0, 2);
                        }
                    }

                    // The construction entity row is written only when there is an employee
                    // deduction or a company contribution.
                    if (appoggio.ritenutprinevani[7, 1] != 0 || q4 != 0)
                    {
                        Model.Cedolinienti x4 = new Model.Cedolinienti();
                        x4.Tipo = "E";
                        x4.NumeroImponibile1 = 4;
                        x4.Imponibile1 = appoggio.imponibilisociali[7, 1];
                        x4.ContributoDipendente1 = appoggio.ritenutprinevani[7, 1];
                        x4.ContributoAzienda1 = q4;
                        x4.ContributoAzienda2 = contributoaggiuntivo2;
                        x4.ContributoApe = contribcessazione_ape;
                        x4.ContributoFSN = fsn;

                        if (DipendenteCorrente.RapportoLavoro.Stato != "P")
                        {
                            // IdLivello.Value throws when the level is unset.
                            decimal? contribprevedi = provider.GetContributoPrevedi(DipendenteCorrente.Rapportolavorovarianti.IdLivello.Value, new DateTime(AnnoCorrente, MeseCorrente, 1));
                            if (LibreriaPaghe.Varie.swApprendista(DipendenteCorrente.Qualifica.QualificaAssicurativa))
                            {
                                if (AnnoCorrente > 2022 || (AnnoCorrente == 2022 && MeseCorrente > 3))
                                    contribprevedi = bfw;
                            }

                            if (contribprevedi == null && cassaedilimin != null)
                                contribprevedi = cassaedilimin.ContributoPrevedi;

                            if (contribprevedi != null)
                            {
                                // The Prevedi amount scales hours over 173 monthly hours and is
                                // increased by 1.185. Ten percent is added to the solidarity total
                                // and an S 106 entry is posted.
                                x4.ContributoAzienda3 = contribprevedi / 173 * 1.185M * CedolinoCorrente.OreLavorate;
                                x4.ContributoAzienda3 = Math.Round(x4.ContributoAzienda3 ?? 0, 2);
                                CedolinoCorrente.Piede.ContributoSolidarietaPrevCompl = Libreria.FunzioniNumeriche.AggiungiValore(CedolinoCorrente.Piede
                                        .ContributoSolidarietaPrevCompl, x4.ContributoAzienda3 * 0.10M);
                                AggiungiVoceCorpoAutomatica("S", 106, x4.ContributoAzienda3);
                            }
                        }

                        if (appoggio.imponibilisociali[7, 2] != 0) x4.Imponibile2 = appoggio.imponibilisociali[7, 2];

                        CedolinoCorrente.Enti.Add(x4);
                    }
                }
            }

            // Construction employees with sickness type other than O get only Prevedi and the
            // health fund. For type A payslips there is no base amount, only the thirteenth and
            // fourteenth month share.
            if (DipendenteCorrente.Contratto.swEdilizia && DipendenteCorrente.Qualifica.TipoMalattia != "O" &&
                AttivitaCorrente.TipoPaghe != "T" && DipendenteCorrente.RapportoLavoro.Stato == "F" &&
                (!Libreria.FunzioniNumeriche.IsNullOrZero(CedolinoCorrente.OreRetribuite) ||
                (Libreria.FunzioniNumeriche.IsNullOrZero(CedolinoCorrente.OreRetribuite) && cedolinitipicorrente.Tipo == "A")))
            {
                Model.Cedolinienti x4 = new Model.Cedolinienti();
                x4.Tipo = "E";
                x4.NumeroImponibile1 = 4;
                decimal? contribprevedi = provider.GetContributoPrevedi(DipendenteCorrente.Rapportolavorovarianti.IdLivello.Value, new DateTime(AnnoCorrente, MeseCorrente, 1));
                if (contribprevedi != null)
                {
                    if (DipendenteCorrente.PercentualePartTime != 100)
                        contribprevedi = Libreria.FunzioniNumeriche.Arrotonda(contribprevedi.Value * (dipendentecorrente.PercentualePartTime / 100), 2);

                    if (cedolinitipicorrente.Tipo != "A") x4.ContributoAzienda3 = contribprevedi ?? 0;

                    decimal? contribprevedi_aggiuntivo = null;
                    if (!Libreria.FunzioniNumeriche.IsNullOrZero(cedolinocorrente.TredicesimaMese))
                        contribprevedi_aggiuntivo = (contribprevedi * cedolinocorrente.TredicesimaMese ?? 0) / bfx;

                    // When both thirteenth and fourteenth month pay are present, only the
                    // fourteenth counts, because this overwrites the earlier value.
                    if (!Libreria.FunzioniNumeriche.IsNullOrZero(cedolinocorrente.QuattordicesimaMese))
                        contribprevedi_aggiuntivo = (contribprevedi * cedolinocorrente.QuattordicesimaMese ?? 0) / bfx;

                    if (contribprevedi_aggiuntivo != null)
                    {
                        x4.ContributoAzienda3 = Libreria.FunzioniNumeriche.AggiungiValore(x4.ContributoAzienda3, contribprevedi_aggiuntivo);
                    }

                    // The row is added before ContributoAzienda2 is set below, and that later
                    // value still lands on the same object.
                    CedolinoCorrente.Enti.Add(x4);

                    CedolinoCorrente.Piede.ContributoSolidarietaPrevCompl = Libreria.FunzioniNumeriche.AggiungiValore(CedolinoCorrente.Piede.ContributoSolidarietaPrevCompl, x4.ContributoAzienda3 * 0.10M);
                    if (!Libreria.FunzioniNumeriche.IsNullOrZero(x4.ContributoAzienda3))
                        AggiungiVoceCorpoAutomatica("S", 106, x4.ContributoAzienda3);
                }

                // Without a Prevedi value the row is never added, so this health-fund amount is
                // never saved.
                if (AnnoCorrente >= 2019 && dipendentecorrente.EnteEdile != null && dipendentecorrente.EnteEdile.FondoSanitarioNazionaleImpiegati != null)
                {
                    x4.ContributoAzienda2 = Libreria.FunzioniNumeriche.Arrotonda(DipendenteCorrente.Minimi.RetribuzioneMensile *
                        (DipendenteCorrente.EnteEdile.FondoSanitarioNazionaleImpiegati.Value / 100), 2);
                }
            }

            // INIZIO GESTIONE PREMI ==
            if (appoggio.ammontarepremi != 0)
            {
                // Bonus base is the bonus minus bridator employee contribution. Example: 1000 at 9.19
                // gives 91.90, so 908.10.
                appoggio.contributipremi = Math.Round(appoggio.ammontarepremi * (DipendenteCorrente.Qualifica.Contributi.CtrLavoratore ?? 0) / 100, 2);
                appoggio.imponibilepremi = appoggio.ammontarepremi - appoggio.contributipremi;

                decimal im_premi = DatoStorico(StoricoCedoliniFiscale, "ImponibilePremi") + DatoRapportiPrecedenti("ImponibilePremi");
                decimal imponibilepremiprimache = im_premi + appoggio.imponibilepremi;

                // Only up to 3000 per year gets the reduced tax. Example: 2500 already used leaves
                // 500. Excluded employees get 0. A negative bonus base is left as it is.
                if (imponibilepremiprimache > 3000)
                {
                    decimal ddd = 3000 - im_premi;
                    if (ddd < 0 || appoggio.swesclusionedetassazionepremi == true) ddd = 0;
                    if (appoggio.imponibilepremi > 0) appoggio.imponibilepremi = ddd;
                }

                if (appoggio.imponibilepremi != 0)
                {
                    decimal aliqpremi = 10;
                    // The bonus rate is 10 percent, or 5 percent from 2023. The amount leaves the
                    // ordinary taxable income.
                    if (AnnoCorrente >= 2023) aliqpremi = 5;

                    appoggio.ritenutepremi = Math.Round(appoggio.imponibilepremi * aliqpremi / 100, 2);
                    appoggio.imponibilifiscali[1] = appoggio.imponibilifiscali[1] - appoggio.imponibilepremi;
                }
            }
            // FINE GESTIONE PREMI ==

            // INIZIO GESTIONE FORMA GLOBALE ==
            if (appoggio.ammontaremance != 0 && appoggio.swesclusionedetassazionemance != true)
            {
                // Tips are taxed at 5 percent in full with no yearly cap, and removed from the
                // ordinary taxable income.
                appoggio.imponibilemance = appoggio.ammontaremance;
                appoggio.ritenutemance = Math.Round((appoggio.imponibilemance * 5 / 100), 2);
                appoggio.imponibilifiscali[1] = appoggio.imponibilifiscali[1] - appoggio.imponibilemance;
            }
            // FINE GESTIONE FORMA GLOBALE ==
        }
    }
}

namespace CalcoloCedolini.VVModel
{
    using System;
    using System.Linq;
    using System.Windows;
    using System.ComponentModel;
    using System.Runtime.CompilerServices;
    using CalcoloCedolini.Model;
    using CalcoloCedolini.DataAccess;
    using LibreriaPaghe;
    using Libreria;
    public partial class CalcoloCedoliniVVM : INotifyPropertyChanged
    {

        //calcolo imponibili contributivi
        void CalcoloContributiCollaboratori(AppoggioImponibili appoggio)
        {
            // The IVS contribution base is capped at this yearly ceiling, counting what was
            // already paid this year plus what came from earlier employment relationships.
            decimal massimaleIvs = DatiVigenti.MassimaleIvs;

            // The combined base of rows 1 and 3 is checked against the ceiling. Row 1 alone is
            // kept in imp1 as the starting point for the accident-insurance base.
            decimal imp0 = appoggio.imponibilisociali[1, 1] + appoggio.imponibilisociali[3, 1];
            decimal imp1 = appoggio.imponibilisociali[1, 1];

            decimal cumulatoMaxUL = 0, cumulatoMax;
            cumulatoMax = DatoStorico(StoricoCedolini, "ImponibilprineVane") + DatoRapportiPrecedenti("ImponibilprineVane");
            cumulatoMaxUL = cumulatoMax;


            // Only the part of the ceiling still unused this year can be charged. For example,
            // with a ceiling of 100000, 98000 already accrued and 5000 this month, the base
            // becomes 2000. A base that is already over the ceiling becomes 0, never negative.
            if (cumulatoMax + imp0 > massimaleIvs)
            {
                imp0 = massimaleIvs - cumulatoMax;
                if (imp0 < 0)
                    imp0 = 0;
            }
            else if (cumulatoMax + imp0 < cumulatoMaxUL + imp0)
            {
                imp0 = cumulatoMaxUL + imp0 - cumulatoMax;
                if (imp0 + cumulatoMax > massimaleIvs)
                    imp0 = massimaleIvs - cumulatoMax;
            }

            // Relationship types D1 and D3 use fixed rates and split the contribution between
            // worker and employer. Every other type uses the qualification's rates.
            if (!(DipendenteCorrente.Rapportolavorovarianti.TipoRapportoCollaboratoriUniemens == "D1" || DipendenteCorrente.Rapportolavorovarianti.TipoRapportoCollaboratoriUniemens == "D3"))
            {
                appoggio.imponibilisociali[1, 1] = imp0;
                // The worker bears a share of the total rate. For AC qualifications that share is
                // 45%: 1000 * 33 * 45 / 10000 = 148.50. For all others it is one third: 1000 * 33
                // / 300 = 110.00.
                if (DipendenteCorrente.Qualifica.Codice.StartsWith("AC"))
                    appoggio.ritenutprinevani[1, 1] = Math.Round(appoggio.imponibilisociali[1, 1] * DipendenteCorrente.Qualifica.Contributi.CtrTotale * 45 / 10000, 2);
                else
                    appoggio.ritenutprinevani[1, 1] = Math.Round(appoggio.imponibilisociali[1, 1] * DipendenteCorrente.Qualifica.Contributi.CtrTotale / 300, 2);

                // A contribution entry is added only when some base remains after the ceiling.
                if (imp0 > 0)
                {
                    Cedolinienti NuovoEnte = new Cedolinienti() { Tipo = "I" };
                    NuovoEnte.NumeroImponibile1 = 1;
                    NuovoEnte.Imponibile1 = appoggio.imponibilisociali[1, 1];
                    NuovoEnte.ContributoDipendente1 = appoggio.ritenutprinevani[1, 1];
                    this.CedolinoCorrente.Enti.Add(NuovoEnte);
                }

                decimal imponibile;
                imponibile = appoggio.imponibilisociali[1, 1];

                if (imponibile != 0)
                {
                    CedolinoCorrente.Piede.AliquotaContributoInps = DipendenteCorrente.Qualifica.Contributi.CtrTotale;
                    // The footer shows the whole contribution at the full rate, not just the
                    // worker's share.
                    CedolinoCorrente.Piede.ContributoInps = Math.Round(imponibile * DipendenteCorrente.Qualifica.Contributi.CtrTotale / 100, 2);
                }



                // The minimum and maximum accident-insurance bases apply only when the worker has
                // an insurance rate.
                if (DipendenteCorrente.TassoInail != 0)
                {
                    decimal minimale, massimale;
                    minimale = DatiVigenti.MinimaleInail;
                    massimale = DatiVigenti.MassimaleInail;

                    // The yearly limits are scaled to the compensation period. M means one
                    // twelfth, A means the whole year, and P means the number of months covered.
                    // Any other value removes both limits.
                    switch (DipendenteCorrente.Rapportolavorovarianti.TipoMinimaleCollaboratori)
                    {
                        case "M":
                            minimale = Math.Round(minimale / 12, 2);
                            massimale = Math.Round(massimale / 12, 2);
                            break;
                        case "A":
                            break;
                        case "P":
                            {
                                int tempM1 = 1;
                                int tempM2 = 1;

                                if (CedolinoCorrente.DataInizioCompenso != null && CedolinoCorrente.DataFineCompenso != null)
                                {
                                    DateTime dateTime1 = CedolinoCorrente.DataInizioCompenso.Value;
                                    DateTime dateTime2 = CedolinoCorrente.DataFineCompenso.Value;

                                    tempM1 = dateTime1.Month;
                                    tempM2 = dateTime2.Month;

                                    // A period that crosses the year end is counted across it.
                                    // November to February gives 14 - 11 + 1 = 4 months. Without
                                    // both dates the period counts as one month.
                                    if (tempM2 < tempM1)
                                        tempM2 += 12;

                                    tempM1 = tempM2 - tempM1 + 1;
                                }
                                minimale = Math.Round(minimale / 12 * tempM1, 2);
                                massimale = Math.Round(massimale / 12 * tempM1, 2);
                                break;
                            }
                        default:
                            minimale = 0;
                            massimale = 0;
                            break;

                    }

                    // A non-zero percentage scales both limits. For example, 50 halves them.
                    if (DipendenteCorrente.Rapportolavorovarianti.PercentualeMinimaleCollaboratori != null && DipendenteCorrente.Rapportolavorovarianti.PercentualeMinimaleCollaboratori != 0)
                    {
                        minimale = Math.Round(minimale * DipendenteCorrente.Rapportolavorovarianti.PercentualeMinimaleCollaboratori.Value / 100, 2);
                        massimale = Math.Round(massimale * DipendenteCorrente.Rapportolavorovarianti.PercentualeMinimaleCollaboratori.Value / 100, 2);
                    }

                    // A limit of zero means that limit does not apply.
                    if (minimale != 0)
                        if (imp1 < minimale)
                            imp1 = minimale;
                    if (massimale != 0)
                        if (imp1 > massimale)
                            imp1 = massimale;
                }

                appoggio.imponibilisociali[3, 1] = imp1;

                // The insurance rate is per thousand. The AC share is 45%. For others the worker
                // bears one third: 1000 * 6 / 3000 = 2.00.
                if (DipendenteCorrente.Qualifica.Codice.StartsWith("AC"))
                    appoggio.ritenutprinevani[3, 1] = Math.Round(appoggio.imponibilisociali[3, 1] * DipendenteCorrente.TassoInail * 45 / 100000, 2);
                else
                    appoggio.ritenutprinevani[3, 1] = Math.Round(appoggio.imponibilisociali[3, 1] * DipendenteCorrente.TassoInail / 3000, 2);

                if (appoggio.ritenutprinevani[3, 1] != 0)
                {
                    // A further 1% is added to any non-zero insurance amount, so 2.00 becomes
                    // 2.02.
                    appoggio.ritenutprinevani[3, 1] = Math.Round(appoggio.ritenutprinevani[3, 1] * 1.01M, 2);
                    if (imp1 > 0)
                    {
                        Cedolinienti NuovoEnte = new Cedolinienti() { Tipo = "N" };
                        NuovoEnte.NumeroImponibile1 = 3;
                        NuovoEnte.Imponibile1 = appoggio.imponibilisociali[3, 1];
                        NuovoEnte.ContributoDipendente1 = appoggio.ritenutprinevani[3, 1];
                        this.CedolinoCorrente.Enti.Add(NuovoEnte);
                    }
                }
            }
            else
            {//"D1" || "D3"

                decimal imponibiledidatiretributivi = 0;
                decimal perc1 = 25M;

                if (DipendenteCorrente.Rapportolavorovarianti.TipoRapportoCollaboratoriUniemens == "D3")
                    perc1 = 24M;

                if (appoggio.imponibilisociali[1, 1] > 0)
                {
                    // Here the worker pays one third of the fixed rate and the employer pays the
                    // rest. With 1000 at 25%: the total is 250.00, the worker pays 83.33 and the
                    // employer 166.67.
                    appoggio.ritenutprinevani[1, 1] = Math.Round(appoggio.imponibilisociali[1, 1] * perc1 / 300, 2);
                    Cedolinienti NuovoEnte = new Cedolinienti() { Tipo = "I" };
                    NuovoEnte.NumeroImponibile1 = 1;
                    NuovoEnte.Imponibile1 = appoggio.imponibilisociali[1, 1];
                    NuovoEnte.ContributoDipendente1 = appoggio.ritenutprinevani[1, 1];
                    NuovoEnte.ContributoAzienda1 = Math.Round(appoggio.imponibilisociali[1, 1] * perc1 / 100, 2) - NuovoEnte.ContributoDipendente1;
                    this.CedolinoCorrente.Enti.Add(NuovoEnte);

                    CedolinoCorrente.Piede.AliquotaContributoInps = DipendenteCorrente.Qualifica.Contributi.CtrTotale;
                    // The footer total for D1 and D3 is the sum of worker and employer amounts,
                    // not a rate times a base.
                    imponibiledidatiretributivi += Libreria.FunzioniNumeriche.ToDecimal(NuovoEnte.ContributoAzienda1) + Libreria.FunzioniNumeriche.ToDecimal(NuovoEnte.ContributoDipendente1);
                }

                if (appoggio.imponibilisociali[3, 1] > 0)
                {
                    appoggio.ritenutprinevani[3, 1] = Math.Round(appoggio.imponibilisociali[3, 1] * 2.03M / 300, 2);
                    Cedolinienti NuovoEnte = CedolinoCorrente.Enti.First(x => x.Tipo == "I");
                    NuovoEnte.NumeroImponibile2 = 3;
                    NuovoEnte.Imponibile2 = appoggio.imponibilisociali[3, 1];
                    NuovoEnte.ContributoDipendente2 = appoggio.ritenutprinevani[3, 1];
                    NuovoEnte.ContributoAzienda2 = Math.Round(appoggio.imponibilisociali[3, 1] * 2.03M / 100, 2) - NuovoEnte.ContributoDipendente2;
                    imponibiledidatiretributivi += Libreria.FunzioniNumeriche.ToDecimal(NuovoEnte.ContributoAzienda2) + Libreria.FunzioniNumeriche.ToDecimal(NuovoEnte.ContributoDipendente2);
                }

                CedolinoCorrente.Piede.ContributoInps = imponibiledidatiretributivi;
            }
        }


        //contributi collab domestici
        void CalcoloContributiDomestici(AppoggioImponibili appoggio)
        {
            int LIMITEORE = 26;

            // Domestic contributions are computed only for payslips of type O.
            if (CedolinitipiCorrente.Tipo != "O")
                return;

            // Paid days are capped at 26 before they are copied into the buffer.
            if (this.CedolinoCorrente.GiorniRetribuiti > LIMITEORE)
                this.CedolinoCorrente.GiorniRetribuiti = LIMITEORE;

            DipendenteCorrente.Buffer[24] = (decimal)(CedolinoCorrente.GiorniAnf.Value);
            DipendenteCorrente.Buffer[36] = CedolinoCorrente.OreLavorate.Value;
            DipendenteCorrente.Buffer[37] = CedolinoCorrente.GiorniLavorati.Value;
            DipendenteCorrente.Buffer[41] = CedolinoCorrente.OreRetribuite.Value;
            DipendenteCorrente.Buffer[42] = CedolinoCorrente.GiorniRetribuiti.Value;

            // Without contribution tables for the current year, nothing is recorded.
            Contributidomestici MieTabelle = provider.CaricaContributiDomestici(AnnoCorrente);
            if (MieTabelle == null)
                return;
            decimal temp = 0;
            decimal QuotaDipendente = 0;
            decimal QuotaAzienda = 0;
            // When either buffer condition holds, the flat rates of the 24 table apply per paid
            // hour and the pay bands are skipped.
            if (DipendenteCorrente.Buffer[98] == 100 || DipendenteCorrente.Buffer[99] > 24)
            {
                QuotaDipendente = CedolinoCorrente.OreRetribuite.Value * MieTabelle.QuotaDipendente24;
                QuotaAzienda = MieTabelle.QuotaAzienda24;
                if (DipendenteCorrente.Rapportolavorovarianti.swEsenzioneCuafDomestici == null || DipendenteCorrente.Rapportolavorovarianti.swEsenzioneCuafDomestici == false)
                    QuotaAzienda += MieTabelle.QuotaCuaf24;
                if (DipendenteCorrente.RapportoLavoro.DataTerminePrevista != null)
                    QuotaAzienda += Libreria.FunzioniNumeriche.ToDecimal(MieTabelle.QuotaTD4);
                temp = QuotaAzienda * CedolinoCorrente.OreRetribuite.Value;
            }
            else
            {
                // The hourly pay includes one twelfth for the extra monthly payment: 9.00 + 0.75 =
                // 9.75. That figure picks the band.
                decimal importoorario = DipendenteCorrente.Minimi.RetribuzioneOraria + Math.Round(DipendenteCorrente.Minimi.RetribuzioneOraria / 12, 2);
                if (importoorario <= MieTabelle.ValoreOrario1)
                {
                    QuotaAzienda = MieTabelle.QuotaAzienda1;
                    if (DipendenteCorrente.Rapportolavorovarianti.swEsenzioneCuafDomestici != true)
                        QuotaAzienda += MieTabelle.QuotaCuaf1;
                    if (DipendenteCorrente.RapportoLavoro.DataTerminePrevista != null)
                        QuotaAzienda += Libreria.FunzioniNumeriche.ToDecimal(MieTabelle.QuotaTD1);
                    QuotaDipendente = MieTabelle.QuotaDipendente1;
                }
                else if (importoorario <= MieTabelle.ValoreOrario2)
                {
                    QuotaAzienda = MieTabelle.QuotaAzienda2;
                    if (DipendenteCorrente.Rapportolavorovarianti.swEsenzioneCuafDomestici != true)
                        QuotaAzienda += MieTabelle.QuotaCuaf2;
                    if (DipendenteCorrente.RapportoLavoro.DataTerminePrevista != null)
                        QuotaAzienda += Libreria.FunzioniNumeriche.ToDecimal(MieTabelle.QuotaTD2);
                    QuotaDipendente = MieTabelle.QuotaDipendente2;
                }
                else
                {
                    QuotaAzienda = MieTabelle.QuotaAzienda3;
                    if (DipendenteCorrente.Rapportolavorovarianti.swEsenzioneCuafDomestici != true)
                        QuotaAzienda += MieTabelle.QuotaCuaf3;
                    if (DipendenteCorrente.RapportoLavoro.DataTerminePrevista != null)
                        QuotaAzienda += Libreria.FunzioniNumeriche.ToDecimal(MieTabelle.QuotaTD3);
                    QuotaDipendente = MieTabelle.QuotaDipendente3;
                }

                QuotaDipendente = QuotaDipendente * CedolinoCorrente.OreRetribuite.Value;
                temp = QuotaAzienda * CedolinoCorrente.OreRetribuite.Value;
            }
            // Both amounts are rounded only after multiplying by hours, so per-hour rounding
            // errors do not add up.
            QuotaDipendente = Math.Round(QuotaDipendente, 2);
            temp = Math.Round(temp, 2);
            appoggio.ritenutprinevani[1, 1] = QuotaDipendente;
            appoggio.ritenuteazienda[1, 1] = temp;
            CedolinoCorrente.Enti.Add(new Cedolinienti() { Tipo = "I", Imponibile1 = appoggio.imponibilisociali[1, 1], ContributoDipendente1 = QuotaDipendente, ContributoAzienda1 = temp });


        }



        //conguaglio IVS aggiuntivo 
        void CalcoloConguaglioInps(AppoggioImponibili appoggio)
        {
            // Used only to post the negated adjustment as a reduction.
            int segno = -1;

            if (this.AttivitaCorrente.TipoPaghe == "P" || this.AttivitaCorrente.TipoPaghe == "D")
                return;

            decimal minimale, massimale;

            minimale = DatiVigenti.LimiteIvsAggiuntivo;
            massimale = DatiVigenti.MassimaleIvs;

            if (DipendenteCorrente.EntePrevidenziale == null)
                return;

            // For these tax codes the ceiling is raised high enough that it never caps the base.
            if (DipendenteCorrente.Anagrafica.CodiceFiscale == "AAAAAA00A00A000A" ||
                DipendenteCorrente.Anagrafica.CodiceFiscale == "BBBBBB00B00B000B" ||
                DipendenteCorrente.Anagrafica.CodiceFiscale == "CCCCCC00C00C000C" ||
                DipendenteCorrente.Anagrafica.CodiceFiscale == "DDDDDD00D00D000D" ||
                DipendenteCorrente.Anagrafica.CodiceFiscale == "EEEEEE00E00E000E" ||
                DipendenteCorrente.Anagrafica.CodiceFiscale == "FFFFFF00F00F000F" ||
                 DipendenteCorrente.Anagrafica.CodiceFiscale == "GGGGGG00G00G000G"
                )
                massimale = 999999;

            // Without a worker rate there is no additional contribution to adjust.
            if (DipendenteCorrente.Qualifica.Contributi.CtrLavoratore == null || DipendenteCorrente.Qualifica.Contributi.CtrLavoratore == 0)
                return;

            decimal cumulatoInps = 0, cumulato = 0, calcolato = 0, conguaglio = 0;

            cumulatoInps = DatoStorico(StoricoCedolini, "ImponibilprineVane");
            cumulatoInps += DatoRapportiPrecedenti("ImponibilprineVane");

            // Bases in rows 1 to 6 of the current payslip are added to the year-to-date total.
            for (int i = 1; i < 7; i++)
            {
                cumulatoInps += appoggio.imponibilisociali[i, 1];
            }

            cumulato = DatoStorico(StoricoCedolini, "ImponibileIvsAggiuntivo");
            cumulato += DatoRapportiPrecedenti("ImponibileIvsAggiuntivo");
            if(this.CedolinoCorrente.Piede.ImponibileIvsAggiuntivo != null)
                cumulato += this.CedolinoCorrente.Piede.ImponibileIvsAggiuntivo.Value;

            // This is skipped while the yearly base stays at or below the threshold and nothing
            // has been charged yet.
            if (cumulatoInps <= minimale && cumulato == 0)
                return;
            if (cumulatoInps > massimale)
                cumulatoInps = massimale;

            // Only the part of the base between the threshold and the ceiling owes the additional
            // contribution. The adjustment is what was charged minus what was owed.
            calcolato = cumulatoInps - minimale;
            if (calcolato < 0) calcolato = 0;
            conguaglio = cumulato - calcolato;

            if (conguaglio == 0)
                return;

            // The base difference becomes an amount at 1%, so -1500 becomes -15.00. Adjustments
            // already posted this year are then subtracted, so only the remaining difference is
            // applied.
            conguaglio = Math.Round(conguaglio / 100, 2);
            conguaglio -= DatoStorico(StoricoCedolini, "ConguaglioIvsAggiuntivo");

            if (conguaglio == 0)
                return;

            // The adjustment also changes the first taxable base, in either direction.
            appoggio.imponibilifiscali[1] += conguaglio;

            // Refunds and charges use different item codes, and the item always carries a positive
            // amount.
            if (conguaglio < 0)
                AggiungiVoceCorpoAutomatica("I", 3, conguaglio * -1, null);
            else
                AggiungiVoceCorpoAutomatica("I", 4, conguaglio, null);


            CedolinoCorrente.Piede.ConguaglioIvsAggiuntivo = conguaglio;

            // For exemption code R900 the opposite of the adjustment is added to the contribution
            // reduction.
            if (DipendenteCorrente.Qualifica.CodiceEsenzioneInps == "R900")
                CedolinoCorrente.Piede.RiduzioneInps = Libreria.FunzioniNumeriche.AggiungiValore(CedolinoCorrente.Piede.RiduzioneInps, (CedolinoCorrente.Piede.ConguaglioIvsAggiuntivo * segno));
        }

    }
}

namespace CalcoloCedolini.VVModel
{
    using CalcoloCedolini.Model;
    using GestioneAnagrafica;
    using Libreria;
    using Main;
    using Presenze;
    using System;
    using System.ComponentModel;
    using System.Windows.Controls;
    using LibreriaPaghe;
    using Microsoft.EntityFrameworkCore;
    using Controlli;
    using Microsoft.EntityFrameworkCore.Storage;
    using System.Transactions;
    using System.Windows;
    public partial class CalcoloCedoliniVVM : INotifyPropertyChanged
    {
        private void CalcoloFiscaleMensile(AppoggioImponibili appoggio, NucleoFamiliare nucleofamiliare)
        {

            // Flat rate applied to item 8 for payroll type "P".
            int wMmobPercScaglione = 20;
            // Full-time percentage used to tell full-time months from part-time months.
            int wBase100 = 100;

            if (AttivitaCorrente.TipoPaghe != "D" && AttivitaCorrente.TipoPaghe != "F") // se non è DIRIGENTI ma se LAVORO DIP / PARA / PUBBLICA
            {
                // Ordinary income is netted into arrears only when arrears fully absorb the
                // negative ordinary amount, e.g. ordinary -300 and arrears 1,000 leave arrears 700
                // and ordinary 0. A smaller arrears amount leaves both unchanged.
                if ((appoggio.imponibilifiscali[1] < 0) && (appoggio.imponibilifiscali[5] > 0) && ((appoggio.imponibilifiscali[5] > Math.Abs(appoggio.imponibilifiscali[1]))))
                {
                    // se ordinario è negativo e arretrati sono positivi e maggiori dell'ordinario in valore assoluto allora sommo
                    appoggio.imponibilifiscali[5] += appoggio.imponibilifiscali[1];
                    appoggio.imponibilifiscali[1] = 0;
                }

                // This runs after the netting into arrears, so only a negative ordinary amount
                // left over is cleared, and only when item 9 is positive.
                if (appoggio.imponibilifiscali[1] < 0 && appoggio.imponibilifiscali[9] > 0) appoggio.imponibilifiscali[1] = 0; // se ordinario è negativo e impon acconto è positivo allora setto ordinario a zero

                // Slots 1..11 of imponibilifiscali are the income categories; index 0 is never
                // read. Zero slots are skipped, so their ritenutefiscali entries keep whatever
                // value they already held.
                for (int wi = 1; wi <= 11; wi++)
                {
                    if (appoggio.imponibilifiscali[wi] != 0)
                    {

                        switch (wi)
                        {
                            case 5: // arretrati
                                {
                                    int wMediaCalcolo = 0;
                                    decimal wMediaIrpef = 0m;
                                    decimal wallAnniPrec = 23m;
                                    if (DipendenteCorrente.Datiannuali.Imponibile2AnniPrecedenti != 0)
                                    {
                                        wMediaCalcolo++;
                                        wMediaIrpef += (decimal)DipendenteCorrente.Datiannuali.Imponibile2AnniPrecedenti;
                                    }
                                    if (DipendenteCorrente.Datiannuali.ImponibileAnnoPrecedente != 0)
                                    {
                                        wMediaCalcolo++;
                                        wMediaIrpef += (decimal)DipendenteCorrente.Datiannuali.ImponibileAnnoPrecedente;
                                    }
                                    if (wMediaIrpef != 0m)
                                    {
                                        // Average of only the prior-year amounts that are
                                        // non-zero. With 30,000 and 20,000 the average is
                                        // 25,000.00; with one year present the divisor is 1.
                                        // wMediaIrpef != 0 ensures wMediaCalcolo is at least 1
                                        // here.
                                        decimal wimpAnnoPrec = Math.Round(wMediaIrpef / (decimal)wMediaCalcolo, 2);
                                        decimal wIrpefAnnoPrec = LibreriaPaghe.CalcoloImposte.ImpostaOrdinaria((int)CedolinitipiCorrente.AAFiscale, TipoCalcolo.Amministratore, wimpAnnoPrec);
                                        // Effective prior-year rate: ordinary tax × 100 / average
                                        // income, e.g. 5,750 on 25,000 gives 23.00. With no
                                        // prior-year income the 23% default is applied and
                                        // AliquotaArretrati is left untouched.
                                        wallAnniPrec = Math.Round(wIrpefAnnoPrec * 100 / wimpAnnoPrec, 2);
                                        CedolinoCorrente.Piede.AliquotaArretrati = wallAnniPrec;
                                    }
                                    // Arrears are taxed at a flat average rate rather than through
                                    // the progressive tables.
                                    appoggio.ritenutefiscali[5] = Math.Round(appoggio.imponibilifiscali[5] * wallAnniPrec / 100, 2);
                                    break;
                                }
                            case 10: // Incentivo Esodo
                            case 6: // Preavviso
                            case 7:  // Acconti
                            case 8:  // Imponibili anticipazioni
                                // For payroll type "P", item 8 is taxed at the flat 20% and the
                                // reference-income computation is skipped entirely.
                                if (wi == 8 && AttivitaCorrente.TipoPaghe == "P")
                                { // paese
                                    CedolinoCorrente.Piede.AliquotaTfr = wMmobPercScaglione;
                                    appoggio.ritenutefiscali[8] = Math.Round(appoggio.imponibilifiscali[8] * (decimal)CedolinoCorrente.Piede.AliquotaTfr / 100, 2);
                                    if (CedolinoCorrente.DatiTfr == null)
                                        CedolinoCorrente.DatiTfr = new CalcoloCedolini.Model.Cedolinitfr();
                                    // Anticipazioni always combines items 8 and 11, whichever of
                                    // the two is processed, so the value is the same regardless of
                                    // order.
                                    CedolinoCorrente.DatiTfr.Anticipazioni = appoggio.imponibilifiscali[8] + appoggio.imponibilifiscali[11];
                                    CedolinoCorrente.DatiTfr.ImponibileTotale = appoggio.imponibilifiscali[8];
                                    CedolinoCorrente.DatiTfr.Imponibile2001 = appoggio.imponibilifiscali[8];
                                    CedolinoCorrente.Piede.RitenuteAnticipiTfr = appoggio.ritenutefiscali[8];
                                }
                                else
                                {
                                    // DatiTfr is created on demand because every branch below
                                    // writes to it.
                                    if (CedolinoCorrente.DatiTfr == null)
                                        CedolinoCorrente.DatiTfr = new CalcoloCedolini.Model.Cedolinitfr();
                                    // Item 7 fills Acconti. Items 6, 8 and 10 all overwrite
                                    // Anticipazioni with 8 + 11.
                                    if (wi == 7) CedolinoCorrente.DatiTfr.Acconti = appoggio.imponibilifiscali[7];
                                    else CedolinoCorrente.DatiTfr.Anticipazioni = appoggio.imponibilifiscali[8] + appoggio.imponibilifiscali[11];

                                    int Xmesi = 0;
                                    if (DipendenteCorrente.RapportoLavoro.MesiAnzianita2000TempoPieno != null)
                                    {
                                        Xmesi += (int)DipendenteCorrente.RapportoLavoro.MesiAnzianita2000TempoPieno;
                                        CedolinoCorrente.DatiTfr.Mesi2000Totali = CedolinoCorrente.DatiTfr.Mesi2000Totali.AggiungiValore(DipendenteCorrente.RapportoLavoro.MesiAnzianita2000TempoPieno);
                                    }

                                    if (DipendenteCorrente.RapportoLavoro.MesiAnzianita2000TempoParziale != null)
                                    {
                                        Xmesi += (int)DipendenteCorrente.RapportoLavoro.MesiAnzianita2000TempoParziale;
                                        CedolinoCorrente.DatiTfr.Mesi2000Totali = CedolinoCorrente.DatiTfr.Mesi2000Totali.AggiungiValore((int?)DipendenteCorrente.RapportoLavoro.MesiAnzianita2000TempoParziale);
                                        CedolinoCorrente.DatiTfr.Mesi2000TempoParziale = CedolinoCorrente.DatiTfr.Mesi2000TempoParziale.AggiungiValore((int?)DipendenteCorrente.RapportoLavoro.MesiAnzianita2000TempoParziale);
                                    }

                                    if (DipendenteCorrente.Datiannuali.MesiAnzianita2001TempoPieno != null)
                                    {
                                        Xmesi += (int)DipendenteCorrente.Datiannuali.MesiAnzianita2001TempoPieno;
                                        CedolinoCorrente.DatiTfr.Mesi2001Totali = CedolinoCorrente.DatiTfr.Mesi2001Totali.AggiungiValore(DipendenteCorrente.Datiannuali.MesiAnzianita2001TempoPieno);
                                    }

                                    if (DipendenteCorrente.Datiannuali.MesiAnzianita2001TempoParziale != null)
                                    {
                                        Xmesi += (int)DipendenteCorrente.Datiannuali.MesiAnzianita2001TempoParziale;
                                        CedolinoCorrente.DatiTfr.Mesi2001Totali = CedolinoCorrente.DatiTfr.Mesi2001Totali.AggiungiValore((int?)DipendenteCorrente.Datiannuali.MesiAnzianita2001TempoParziale);
                                        CedolinoCorrente.DatiTfr.Mesi2001TempoParziale = CedolinoCorrente.DatiTfr.Mesi2001TempoParziale.AggiungiValore((int?)DipendenteCorrente.Datiannuali.MesiAnzianita2001TempoParziale);
                                    }

                                    decimal wimpoUtile = 0m;
                                    decimal wmaturatoTfrUtile = 0m;
                                    // wmaturato adds prior-year accruals and advances, then
                                    // removes the pre-2001 accruals and the revaluation already
                                    // taxed, leaving the post-2000 accrued amount.
                                    decimal wmaturato = DipendenteCorrente.Datiannuali.AccantonamentoAzienda.ToDecimal() + DipendenteCorrente.Datiannuali.AccantonamentoFondi.ToDecimal();
                                    wmaturato += DipendenteCorrente.Datiannuali.AnticipiTfr.ToDecimal();
                                    wmaturato += DipendenteCorrente.Datiannuali.AccontiTfr.ToDecimal();
                                    wmaturato -= DipendenteCorrente.RapportoLavoro.AccantonamentoAzienda2000.ToDecimal();
                                    wmaturato -= DipendenteCorrente.RapportoLavoro.AccantonamentoFondi2000.ToDecimal();
                                    wmaturato -= DipendenteCorrente.Datiannuali.RivalutazioniNetteAssoggettate.ToDecimal();

                                    if (DipendenteCorrente.Datiannuali.AnticipiTfr != null) wimpoUtile += (decimal)DipendenteCorrente.Datiannuali.AnticipiTfr;
                                    if (DipendenteCorrente.Datiannuali.AccontiTfr != null) wimpoUtile += (decimal)DipendenteCorrente.Datiannuali.AccontiTfr;
                                    if (DipendenteCorrente.Datiannuali.AccantonamentoAzienda != null)
                                    {
                                        wimpoUtile += (decimal)DipendenteCorrente.Datiannuali.AccantonamentoAzienda;
                                        wmaturatoTfrUtile += (decimal)DipendenteCorrente.Datiannuali.AccantonamentoAzienda;
                                    }
                                    if (DipendenteCorrente.Datiannuali.AccantonamentoFondi != null)
                                    {
                                        wimpoUtile += (decimal)DipendenteCorrente.Datiannuali.AccantonamentoFondi;
                                    }
                                    if (DipendenteCorrente.Datiannuali.RivalutazioniNetteAssoggettate != null)
                                    {
                                        wimpoUtile -= (decimal)DipendenteCorrente.Datiannuali.RivalutazioniNetteAssoggettate;
                                    }
                                    decimal wAnticipi = 0m;
                                    decimal wRitenuteAnt = 0m;

                                    // Only earlier payslips of the same employment relationship
                                    // count. Each one with a non-zero seniority coefficient adds
                                    // one month, and bridator severance accruals net of contributions
                                    // add to the bases.
                                    foreach (var cc in StoricoCedolini)
                                    {
                                        if (cc.IdRapportoLavoro == DipendenteCorrente.IdRapportoLavoro)
                                        {
                                            if (cc.CoefficienteMeseAnzianita != null && cc.CoefficienteMeseAnzianita != 0)
                                            {
                                                Xmesi += 1;
                                                // Every counted month goes into the post-2000 total.
                                                // When the payslip is not at 100% time, it is also
                                                // added to the part-time count.
                                                if (CedolinoCorrente.PercentualePartTime == wBase100) CedolinoCorrente.DatiTfr.Mesi2001Totali = CedolinoCorrente.DatiTfr.Mesi2001Totali.AggiungiValore(1);
                                                else
                                                {
                                                    CedolinoCorrente.DatiTfr.Mesi2001Totali = CedolinoCorrente.DatiTfr.Mesi2001Totali.AggiungiValore(1);
                                                    CedolinoCorrente.DatiTfr.Mesi2001TempoParziale = CedolinoCorrente.DatiTfr.Mesi2001TempoParziale.AggiungiValore(1);
                                                }

                                            }
                                            if (cc.Piede.AccantonamentoTfrAzienda != null)
                                            {
                                                wimpoUtile += (decimal)cc.Piede.AccantonamentoTfrAzienda;
                                                wmaturatoTfrUtile += (decimal)cc.Piede.AccantonamentoTfrAzienda;
                                            }
                                            if (cc.Piede.ContributoIvsTfrAzienda != null)
                                            {
                                                wimpoUtile -= (decimal)cc.Piede.ContributoIvsTfrAzienda;
                                                wmaturatoTfrUtile -= (decimal)cc.Piede.ContributoIvsTfrAzienda;
                                            }
                                            if (cc.Piede.AccantonamentoTfrFondo != null) wimpoUtile += (decimal)cc.Piede.AccantonamentoTfrFondo;
                                            if (cc.Piede.ContributoIvsTfrFondo != null) wimpoUtile -= (decimal)cc.Piede.ContributoIvsTfrFondo;
                                            if (cc.Piede.AccontiTfr != null)
                                            {
                                                wAnticipi += (decimal)cc.Piede.AccontiTfr;
                                                wmaturatoTfrUtile -= (decimal)cc.Piede.AccontiTfr;
                                            }
                                            if (cc.Piede.AnticipiTfr != null)
                                            {
                                                wAnticipi += (decimal)cc.Piede.AnticipiTfr;
                                                wmaturatoTfrUtile -= (decimal)cc.Piede.AnticipiTfr;
                                            }
                                            if (cc.Piede.RitenuteAccontiTfr != null) wRitenuteAnt += (decimal)cc.Piede.RitenuteAccontiTfr;
                                            if (cc.Piede.RitenuteAnticipiTfr != null) wRitenuteAnt += (decimal)cc.Piede.RitenuteAnticipiTfr;
                                            wmaturato += cc.Piede.AccantonamentoTfrAzienda.ToDecimal();
                                            wmaturato -= cc.Piede.ContributoIvsTfrAzienda.ToDecimal();
                                            wmaturato += cc.Piede.AccantonamentoTfrFondo.ToDecimal();
                                            wmaturato -= cc.Piede.ContributoIvsTfrFondo.ToDecimal();
                                        }
                                    }
                                    // The current payslip is counted the same way as the history,
                                    // so bridator month and accruals are included before the multiplier
                                    // is computed.
                                    if (CedolinoCorrente.CoefficienteMeseAnzianita != null && CedolinoCorrente.CoefficienteMeseAnzianita != 0)
                                    {
                                        Xmesi += 1;
                                        if (CedolinoCorrente.PercentualePartTime == wBase100) CedolinoCorrente.DatiTfr.Mesi2001Totali = CedolinoCorrente.DatiTfr.Mesi2001Totali.AggiungiValore(1);
                                        else
                                        {
                                            CedolinoCorrente.DatiTfr.Mesi2001Totali = CedolinoCorrente.DatiTfr.Mesi2001Totali.AggiungiValore(1);
                                            CedolinoCorrente.DatiTfr.Mesi2001TempoParziale = CedolinoCorrente.DatiTfr.Mesi2001TempoParziale.AggiungiValore(1);
                                        }

                                    }
                                    if (CedolinoCorrente.Piede.AccantonamentoTfrAzienda != null)
                                    {
                                        wimpoUtile += (decimal)CedolinoCorrente.Piede.AccantonamentoTfrAzienda;
                                        wmaturatoTfrUtile += (decimal)CedolinoCorrente.Piede.AccantonamentoTfrAzienda;
                                    }
                                    if (CedolinoCorrente.Piede.ContributoIvsTfrAzienda != null)
                                    {
                                        wimpoUtile -= (decimal)CedolinoCorrente.Piede.ContributoIvsTfrAzienda;
                                        wmaturatoTfrUtile -= (decimal)CedolinoCorrente.Piede.ContributoIvsTfrAzienda;
                                    }
                                    if (CedolinoCorrente.Piede.AccantonamentoTfrFondo != null) wimpoUtile += (decimal)CedolinoCorrente.Piede.AccantonamentoTfrFondo;
                                    if (CedolinoCorrente.Piede.ContributoIvsTfrFondo != null) wimpoUtile -= (decimal)CedolinoCorrente.Piede.ContributoIvsTfrFondo;

                                    // ResiduoTfrAzienda is written only when non-zero, so a zero
                                    // result keeps any earlier value. It feeds the treasury call
                                    // at the end of the method.
                                    if (wmaturatoTfrUtile != 0) CedolinoCorrente.Piede.ResiduoTfrAzienda = wmaturatoTfrUtile;
                                    wmaturato += CedolinoCorrente.Piede.AccantonamentoTfrAzienda.ToDecimal();
                                    wmaturato -= CedolinoCorrente.Piede.ContributoIvsTfrAzienda.ToDecimal();
                                    wmaturato += CedolinoCorrente.Piede.AccantonamentoTfrFondo.ToDecimal();
                                    wmaturato -= CedolinoCorrente.Piede.ContributoIvsTfrFondo.ToDecimal();
                                    if (wmaturato != 0) CedolinoCorrente.DatiTfr.Maturato2001 = wmaturato;

                                    // Reference-income multiplier: under 12 months of seniority
                                    // the base is annualised by 12; otherwise 144 / Xmesi, so 24
                                    // months gives 6 and 144 months gives 1. Xmesi is never zero
                                    // on the 144 branch because that branch requires Xmesi >= 12.
                                    decimal wCoeff = Xmesi < 12 ? 12 : (144 / (decimal)Xmesi);

                                    // The reference income is the net severance base times the
                                    // multiplier, e.g. 5,000.00 × 6 = 30,000.00. Bridator ordinary tax
                                    // below yields the average rate applied to this item.
                                    decimal wRedditoRiferimento = Math.Round((wimpoUtile * wCoeff), 2);
                                    CedolinoCorrente.DatiTfr.RedditoRiferimento = wRedditoRiferimento;
                                    CedolinoCorrente.DatiTfr.AnticipiAnnoCorrente = wAnticipi;
                                    // The prior-year figure combines advances and down-payments.
                                    CedolinoCorrente.DatiTfr.AnticipiAnnoPrecedente = DipendenteCorrente.Datiannuali.AnticipiTfr.AggiungiValore(DipendenteCorrente.Datiannuali.AccontiTfr);

                                    int wAAF = AnnoCorrente;
                                    // Notice pay, down-payments and the leaving incentive use the
                                    // tax tables of the dismissal year when a dismissal date is
                                    // set. Other items use the current year.
                                    if (wi == 6 || wi == 7 || wi == 10)
                                        if (!DipendenteCorrente.DataLicenziamento.IsNullOrZero()) wAAF = ((DateTime)DipendenteCorrente.DataLicenziamento).Year;
                                    decimal wImpostaPrec = LibreriaPaghe.CalcoloImposte.ImpostaOrdinaria(wAAF, TipoCalcolo.Amministratore, wRedditoRiferimento);

                                    decimal wallPerc = 23m;
                                    // Average rate = tax × 100 / reference income, e.g. 6,600 on
                                    // 30,000 gives 22.00. When the reference income is zero or
                                    // null, the 23% fallback stays in use so there is no division
                                    // by zero.
                                    if (!FunzioniNumeriche.IsNullOrZero(wRedditoRiferimento)) wallPerc = Math.Round(wImpostaPrec * 100m / wRedditoRiferimento, 2);
                                    decimal wVoce8 = appoggio.imponibilifiscali[wi];
                                    // Severance items (7 and 8) are taxed on the cumulative
                                    // amount: this year's advances plus prior-year advances and
                                    // down-payments, less the seniority reduction, floored at
                                    // zero. Notice pay (6) and leaving incentive (10) are taxed as
                                    // they stand.
                                    if (wi != 6 && wi != 10) // TFR
                                    {
                                        wVoce8 += (decimal)wAnticipi;
                                        decimal wAbbattimento = 0m;
                                        decimal wabbatti = 0m;
                                        if (DipendenteCorrente.RapportoLavoro.MesiAnzianita2000TempoPieno != null) wabbatti += (decimal)DipendenteCorrente.RapportoLavoro.MesiAnzianita2000TempoPieno;
                                        if (DipendenteCorrente.RapportoLavoro.MesiAnzianita2000TempoParzialeUtili != null) wabbatti += (decimal)DipendenteCorrente.RapportoLavoro.MesiAnzianita2000TempoParzialeUtili;
                                        // Reduction is pro rata per month: AbbattimentoTfr ×
                                        // months / 12, so 36 months gives three times the yearly
                                        // amount. It is zero when no pre-2001 months are recorded.
                                        if (wabbatti != 0) wAbbattimento = Math.Round(DatiVigenti.AbbattimentoTfr * wabbatti / 12, 2);
                                        CedolinoCorrente.DatiTfr.Abbattimento = wAbbattimento;
                                        if (DipendenteCorrente.Datiannuali.AnticipiTfr != null) wVoce8 += (decimal)DipendenteCorrente.Datiannuali.AnticipiTfr;
                                        if (DipendenteCorrente.Datiannuali.AccontiTfr != null) wVoce8 += (decimal)DipendenteCorrente.Datiannuali.AccontiTfr;
                                        wVoce8 -= wAbbattimento;
                                        if (wVoce8 < 0) wVoce8 = 0;
                                    }
                                    if (wi == 6 || wi == 10) // PREAVVISO
                                    {
                                        // Notice pay and the leaving incentive are taxed at the
                                        // average rate with no deduction of earlier withholdings.
                                        // Only notice pay records bridator rate in the footer.
                                        appoggio.ritenutefiscali[wi] = Math.Round(wVoce8 * wallPerc / 100, 2);
                                        if (wi == 6) CedolinoCorrente.Piede.AliquotaPreavviso = wallPerc;
                                    }
                                    else // TFR
                                    {
                                        // Tax on the cumulative base, minus withholdings already
                                        // taken on earlier advances this year and in the prior
                                        // year. It is floored at zero, so over-withholding is
                                        // never refunded here.
                                        decimal wVoce9 = Math.Round(wVoce8 * wallPerc / 100, 2);
                                        if (DipendenteCorrente.Datiannuali.RitenuteAccontiTfr != null) wVoce9 -= (decimal)DipendenteCorrente.Datiannuali.RitenuteAccontiTfr;
                                        if (DipendenteCorrente.Datiannuali.RitenuteAnticipiTfr != null) wVoce9 -= (decimal)DipendenteCorrente.Datiannuali.RitenuteAnticipiTfr;
                                        wVoce9 -= wRitenuteAnt;
                                        if (wVoce9 < 0) wVoce9 = 0;
                                        appoggio.ritenutefiscali[wi] = wVoce9;
                                    }

                                    CedolinoCorrente.DatiTfr.ImponibileTotale = wVoce8;
                                    // Current-year withholdings are this item's tax plus the
                                    // advance withholdings found in earlier payslips of the year.
                                    CedolinoCorrente.DatiTfr.RitenuteAnticipiAnnoCorrente = appoggio.ritenutefiscali[wi] + wRitenuteAnt;
                                    CedolinoCorrente.DatiTfr.RitenuteAnticipiAnnoPrecedente = FunzioniNumeriche.AggiungiValore(CedolinoCorrente.DatiTfr.RitenuteAnticipiAnnoPrecedente, DipendenteCorrente.Datiannuali.RitenuteAccontiTfr);
                                    CedolinoCorrente.DatiTfr.RitenuteAnticipiAnnoPrecedente = FunzioniNumeriche.AggiungiValore(CedolinoCorrente.DatiTfr.RitenuteAnticipiAnnoPrecedente, DipendenteCorrente.Datiannuali.RitenuteAnticipiTfr);
                                    CedolinoCorrente.DatiTfr.MesiTotali = Xmesi;
                                    CedolinoCorrente.Piede.AliquotaTfr = wallPerc;
                                }
                                break;
                            case 9: // acconto
                                {
                                    decimal wPercAcconto = 20m;
                                    // Rate becomes 30% when ComuneLegale starts with "Z".
                                    // ComuneLegale must not be null here.
                                    if (DipendenteCorrente.Anagrafica.ComuneLegale.StartsWith("Z")) wPercAcconto = 30m;


                                    // A family-level fixed rate replaces the default only when it
                                    // is higher, so the rate never drops below 20% or 30%.
                                    if (nucleofamiliare.AliquotaFissa != 0 && nucleofamiliare.AliquotaFissa > wPercAcconto) wPercAcconto = nucleofamiliare.AliquotaFissa;
                                    appoggio.ritenutefiscali[wi] = Math.Round(appoggio.imponibilifiscali[wi] * wPercAcconto / 100, 2);

                                    break;
                                }
                            case 11: // Imponibili anticipazioni
                                {
                                    if (CedolinoCorrente.DatiTfr == null) CedolinoCorrente.DatiTfr = new CalcoloCedolini.Model.Cedolinitfr();
                                    CedolinoCorrente.DatiTfr.Anticipazioni = appoggio.imponibilifiscali[8] + appoggio.imponibilifiscali[11];
                                    break;
                                }
                            default: // altri redditi
                                {
                                    if (!DipendenteCorrente.RapportoLavoro.PercentualeRedditiEsenti.IsNullOrZero())
                                    {
                                        // End of the exempt period encoded as yyyymm, e.g. year
                                        // 2023 and month 6 give 202306. It is compared with
                                        // MeseCompetenza, which must use the same encoding.
                                        int wprogrAnnoMese = FunzioniNumeriche.ToInt(DipendenteCorrente.RapportoLavoro.AnnoFineRedditiEsenti) * 100 + FunzioniNumeriche.ToInt(DipendenteCorrente.RapportoLavoro.MeseFineRedditiEsenti);
                                        if (!(CedolinitipiCorrente.MeseCompetenza > wprogrAnnoMese)) // se periodo precedente cedolino competenza
                                        {
                                            // The exempt share is taken off the taxable amount
                                            // before tax is computed and is added up in
                                            // RedditiEsenti, e.g. 50% of 2,000 moves 1,000.00.
                                            decimal wpercEsteri = Math.Round(appoggio.imponibilifiscali[wi] * (decimal)DipendenteCorrente.RapportoLavoro.PercentualeRedditiEsenti / 100, 2);
                                            CedolinoCorrente.Piede.RedditiEsenti = CedolinoCorrente.Piede.RedditiEsenti.AggiungiValore(wpercEsteri);
                                            appoggio.imponibilifiscali[wi] -= wpercEsteri;
                                        }
                                    }
                                    TipoCalcolo wTipoCalcolo = TipoCalcolo.Ordinario;
                                    // For payroll type "P" the collaborator compensation code
                                    // selects the tax method. Unlisted codes keep Ordinario.
                                    if (AttivitaCorrente.TipoPaghe == "P")
                                    { // paese
                                        switch (DipendenteCorrente.Rapportolavorovarianti.TipoCompensoCollaboratori)
                                        {
                                            case "A": wTipoCalcolo = TipoCalcolo.Amministratore; break;
                                            case "S": wTipoCalcolo = TipoCalcolo.ProfessionistaPensionato; break;
                                            case "Q": wTipoCalcolo = TipoCalcolo.ProfessionistaCassaDiscrezionale; break;
                                            case "T": wTipoCalcolo = TipoCalcolo.ProfessionistaParasubordinato; break;
                                            case "B": wTipoCalcolo = TipoCalcolo.ProfessionistaNormale; break;
                                        }
                                    }


                                    // A fixed family rate replaces the progressive tax
                                    // computation.
                                    if (nucleofamiliare.AliquotaFissa != 0)
                                        appoggio.ritenutefiscali[wi] = Math.Round(appoggio.imponibilifiscali[wi] * nucleofamiliare.AliquotaFissa / 100, 2);
                                    else
                                        appoggio.ritenutefiscali[wi] = LibreriaPaghe.CalcoloImposte.ImpostaOrdinaria((int)CedolinitipiCorrente.AAFiscale, wTipoCalcolo, appoggio.imponibilifiscali[wi]);

                                    // The forced rate is applied after, and overrides, both the
                                    // fixed rate and the progressive computation, but only under
                                    // licence "1".
                                    if (InfoGlobali.LicenzaUso == "1" && !DipendenteCorrente.AliquotaIrpefForzata.IsNullOrZero())
                                    {
                                        appoggio.ritenutefiscali[wi] = Math.Round(appoggio.imponibilifiscali[wi] * (decimal)DipendenteCorrente.AliquotaIrpefForzata / 100, 2);
                                    }

                                    break;
                                }
                        }
                    }
                }

                // Footer totals include only categories 1-4. Items 5-11 are reported in their own
                // fields.
                CedolinoCorrente.Piede.ImponibileFiscale = appoggio.imponibilifiscali[1] + appoggio.imponibilifiscali[2] + appoggio.imponibilifiscali[3] + appoggio.imponibilifiscali[4];
                CedolinoCorrente.Piede.ImpostaLorda = appoggio.ritenutefiscali[1] + appoggio.ritenutefiscali[4] + appoggio.ritenutefiscali[2] + appoggio.ritenutefiscali[3];
                CedolinoCorrente.Piede.ImponibileArretrati = appoggio.imponibilifiscali[5];
                CedolinoCorrente.Piede.RitenuteArretrati = appoggio.ritenutefiscali[5];
                CedolinoCorrente.Piede.ImponibilePreavviso = appoggio.imponibilifiscali[6];
                CedolinoCorrente.Piede.RitenutePreavviso = appoggio.ritenutefiscali[6];
                CedolinoCorrente.Piede.RitenuteAccontiTfr= appoggio.ritenutefiscali[7];
                CedolinoCorrente.Piede.RitenuteAnticipiTfr= appoggio.ritenutefiscali[8];
                CedolinoCorrente.Piede.ImponibilePremi = appoggio.imponibilepremi;
                CedolinoCorrente.Piede.RitenutePremi = appoggio.ritenutepremi;
                CedolinoCorrente.Piede.ContributiPremi = appoggio.contributipremi;
                CedolinoCorrente.Piede.AmmontarePremi = appoggio.ammontarepremi;
                CedolinoCorrente.Piede.ImponibileMance = appoggio.imponibilemance;
                CedolinoCorrente.Piede.RitenuteMance = appoggio.ritenutemance;
                CedolinoCorrente.Piede.AmmontareMance = appoggio.ammontaremance;
                CedolinoCorrente.Piede.CompensoSportivo = appoggio.ammontarecompensisportivi;
                CedolinoCorrente.Piede.RitenuteAcconto = appoggio.ritenutefiscali[9];
                CedolinoCorrente.Piede.ImponibileIncentivoEsodo = appoggio.imponibilifiscali[10];
                CedolinoCorrente.Piede.RitenuteIncentivoEsodo = appoggio.ritenutefiscali[10];
            }

            // These footer fields and the treasury call are set for every payroll type, including
            // those that skip the tax section. In that case the values come from appoggio as
            // received.
            CedolinoCorrente.Piede.AnticipiTfr = appoggio.imponibilifiscali[8] + appoggio.imponibilifiscali[11];
            CedolinoCorrente.Piede.AccontiTfr = appoggio.imponibilifiscali[7];

            decimal? wDaCalcolo = CedolinoCorrente.Piede.AnticipiTfr;
            wDaCalcolo = wDaCalcolo.AggiungiValore(CedolinoCorrente.Piede.AccontiTfr);
            // The treasury severance computation runs only when advances plus down-payments are
            // non-zero.
            if (!wDaCalcolo.IsNullOrZero()) CalcoloTfrTesoreria("A", wDaCalcolo, Libreria.FunzioniNumeriche.ToDecimal(CedolinoCorrente.Piede.ResiduoTfrAzienda));
        }



    }
}

namespace CalcoloCedolini.VVModel
{
    using System;
    using LibreriaPaghe;
    using CalcoloCedolini.Model;
    using System.ComponentModel;
    using System.Collections.Generic;
    using System.Linq;
    using System.Windows;
    using GestioneAnagrafica.Model;
    using Libreria;
    using CalcoloCedolini.DataAccess;

public partial class CalcoloCedoliniVVM : INotifyPropertyChanged
{
    #region Calcoli bonus DL66/2014
    private void CalcoloMensileBonusDL662014(NucleoFamiliare nucleofamiliare)
    {
        int swFerie6Mesi2016_240 = 240;
        int swFerie6Mesi2016_80 = 80;
        if (AttivitaCorrente.TipoPaghe == "F") return;
        decimal limiteMin = 24000; // limite da verificare periodicamente
        decimal limiteMax = 26000; // limite da verificare periodicamente
        if (AnnoCorrente >= 2018)
        {
            limiteMin = 24600;
            limiteMax = 26600;
        }
        if (InfoGlobali.LicenzaUso == "21" && AttivitaCorrente.TipoPaghe == "E") return;
        decimal reddito = nucleofamiliare.Reddito;
        // Determinazione giorni CdL
        int giorni = 0;
        // Seasonal farm workers use planned days times 1.2, truncated. For example, 150 planned
        // days gives 180. Days from earlier employments and from fiscal history are added, and
        // days already in this payroll's history are taken off. Income is then projected from this
        // payslip's taxable pay per detraction day.
        if (DipendenteCorrente.swAgricoloOTD && !DipendenteCorrente.Rapportolavorovarianti.GiornatePrevisteAgricoli.IsNullOrZero())
        {
            giorni = (int)(DipendenteCorrente.Rapportolavorovarianti.GiornatePrevisteAgricoli * 1.2m)
                + (int)DatoRapportiPrecedenti("GiorniDetrazioni");
            giorni -= (int)DatoStorico(StoricoCedolini, "GiorniDetrazioni");
            giorni += (int)DatoStorico(StoricoCedoliniFiscale, "GiorniDetrazioni");
            reddito = Math.Round((decimal)CedolinoCorrente.Piede.ImponibileFiscale / (decimal)CedolinoCorrente.GiorniDetrazioni * giorni, 0);
        }
        // Verifiche
        if (reddito >= limiteMax) return;
        // Calcolo importo da corrispondere
        decimal bonus = 640;
        DateTime dInizioBonus = new DateTime(2014, 1, 1);
        DateTime dInizioBonusAnnuale = new DateTime(2014, 5, 1);
        DateTime dFineBonus = new DateTime(2014, 12, 31);
        if (AnnoCorrente >= 2015)
        {
            bonus = 960;
            dInizioBonus = new DateTime(AnnoCorrente, 1, 1);
            dInizioBonusAnnuale = new DateTime(AnnoCorrente, 1, 1);
            dFineBonus = new DateTime(AnnoCorrente, 12, 31);
        }
        // The bonus tapers linearly to zero across the 2000-wide band above limiteMin. Example:
        // 960 at income 25600 with limiteMin 24600 gives 960 * (1 - 1000/2000) = 480.
        if (reddito > limiteMin)
            bonus = Math.Round(bonus * (1m - (reddito - limiteMin) / 2000m), 2);
        // Importo proporzionale al periodo lavorato
        if (DipendenteCorrente.RapportoLavoro.DataAssunzione > dInizioBonus) dInizioBonus = DipendenteCorrente.RapportoLavoro.DataAssunzione;
        if (DipendenteCorrente.RapportoLavoro.DataAssunzione > dInizioBonusAnnuale) dInizioBonusAnnuale = DipendenteCorrente.RapportoLavoro.DataAssunzione;
        if (!DipendenteCorrente.RapportoLavoro.DataTerminePrevista.IsNullOrZero() && DipendenteCorrente.RapportoLavoro.DataTerminePrevista.Value.Year >= AnnoCorrente
            && DipendenteCorrente.RapportoLavoro.DataTerminePrevista < dFineBonus)
            dFineBonus = DipendenteCorrente.RapportoLavoro.DataTerminePrevista.Value;
        // Days in the employment window inclusive of both ends, plus days from earlier
        // employments. This total drives proration against 365 days.
        int giorniRapporto = dFineBonus.Subtract(dInizioBonus).Days + 1
            + (int)DatoRapportiPrecedenti("GiorniDetrazioni");
        // For hires in the current year, the count restarts from the current month, or from the
        // hire date if that is later. Days already in fiscal history are added back.
        if (DipendenteCorrente.RapportoLavoro.DataAssunzione.Year == AnnoCorrente)
        {
            dInizioBonusAnnuale = new DateTime(AnnoCorrente, MeseCorrente, 1);
            if (DipendenteCorrente.RapportoLavoro.DataAssunzione > dInizioBonusAnnuale) dInizioBonusAnnuale = DipendenteCorrente.RapportoLavoro.DataAssunzione;
            giorniRapporto = dFineBonus.Subtract(dInizioBonusAnnuale).Days + 1
                + (int)DatoStorico(StoricoCedoliniFiscale, "GiorniDetrazioni") + (int)DatoRapportiPrecedenti("GiorniDetrazioni");
        }
        int giorniStorico = dFineBonus.Subtract(dInizioBonusAnnuale).Days + 1;
        if (DipendenteCorrente.RapportoLavoro.DataAssunzione.Year == AnnoCorrente && DipendenteCorrente.swAgricoloOTD && !DipendenteCorrente.Rapportolavorovarianti.GiornatePrevisteAgricoli.IsNullOrZero())
        {
            giorniRapporto = giorni;
            giorniStorico = giorni - (int)DatoStorico(StoricoCedoliniFiscale, "GiorniDetrazioni");
            // A negative remainder means the planned farm days were already covered by earlier
            // payslips, so no bonus is due.
            if (giorniStorico < 0) return; // Già riconosciuto bonus in precedenza
        }
        // Example: 960 over 182 days gives 960 * 182 / 365 = 478.68.
        if (giorniRapporto < 365) bonus = Math.Round(bonus * giorniRapporto / 365, 2);
        // Modifico bonus con eventuali storici
        bonus -= DatoRapportiPrecedenti("BonusDL662014");
        if (DipendenteCorrente.RapportoLavoro.DataAssunzione.Year == AnnoCorrente)
            bonus -= DatoStorico(StoricoCedoliniFiscale, "BonusDL662014");
        if (bonus <= 0) return;
        // Calcolo importo orario
        decimal bonusOra = bonus / giorniStorico;
        decimal imposta = 0;
        decimal detrazione = 0;
        // 2022: modifica acconto fisso
        NucleoFamiliare nf = new NucleoFamiliare(DipendenteCorrente.Anagrafica.Id, AnnoCorrente);
        GestioneDB.CopiaProprieta(nucleofamiliare, nf);
        if (nf.AliquotaFissa != 0 && nf.swAlqFissaConguaglio) imposta = Math.Round(reddito * nf.AliquotaFissa / 100, 2);
        else imposta = CalcoloImposte.ImpostaOrdinaria(AnnoCorrente, TipoCalcolo.Conguaglio, reddito);
        nf.TipoCalcoloDetrazioni = TipoCalcoloDetrazioni.Semplificata;
        nf.stringaStatoCivile = DipendenteCorrente.Anagrafica.StatoCivile;
        if (!DipendenteCorrente.RapportoLavoro.DataTerminePrevista.IsNullOrZero()) nf.TipoAssunzione = "D";
        if (LibreriaPaghe.Varie.swApprendista(DipendenteCorrente.Qualifica.QualificaAssicurativa) && string.IsNullOrEmpty(DipendenteCorrente.RapportoLavoro.TipoStagionali))
            nf.TipoAssunzione = "I";
        if (nf.swDetrazioniAnnualiMesiLavorati) nf.TipoCalcoloDetrazioni = TipoCalcoloDetrazioni.AltroContribuente;
        nf.NumeroGiorni = giorniRapporto;
        // When detractions are excluded for this payslip, detrazione stays 0, so any positive tax
        // allows the bonus.
        if (!CedolinoCorrente.swEsclusioneDetrazione.GetValueOrDefault())
        {
            nf.CalcoloDetrazioni();
            detrazione = nf.DetrazionePersonale;
        }
        if (imposta - detrazione > 0)
        {
            CedolinoCorrente.Piede.BonusDL662014 = Math.Round(bonusOra * (decimal)CedolinoCorrente.GiorniDetrazioni, 2);
            if (DipendenteCorrente.IdRapportoLavoro == 4780 && InfoGlobali.LicenzaUso == "29")
            {
                if (MeseCorrente == 6 && AnnoCorrente == 2016) CedolinoCorrente.Piede.BonusDL662014 = swFerie6Mesi2016_240;
                else if (MeseCorrente > 6 && AnnoCorrente == 2016) CedolinoCorrente.Piede.BonusDL662014 = swFerie6Mesi2016_80;
            }
            // Code 60 is the pay item carrying the DL66/2014 bonus. The annual adjustment posts to
            // the same code.
            AggiungiVoceCorpoAutomatica("A", 60, CedolinoCorrente.Piede.BonusDL662014);
        }
    }
    /// <summary>
    /// Year-end adjustment: computes the bonus due for the year, subtracts what was already paid,
    /// and posts the difference or the recovery.
    /// </summary>
    private void CalcoloAnnualeBonusDL662014(decimal reddito)
    {
        if (AttivitaCorrente.TipoPaghe == "F") return;
        decimal limiteMin = 24000; // limite da verificare periodicamente
        decimal limiteMax = 26000; // limite da verificare periodicamente
        if (AnnoCorrente >= 2018)
        {
            limiteMin = 24600;
            limiteMax = 26600;
        }
        int giorni = CedolinoCorrente.Piede.GiorniDetrazioniAnno.ToInt();
        // For 2020 certificates, only days up to 30 June count. History rows are filtered by month
        // of competence, taken as MeseCompetenza modulo 100.
        if (CedolinitipiCorrente.AACertificazione == 2020)
        {
            giorni = StoricoCedoliniFiscale.Where(x=>x.MeseCompetenza%100 <= 6).Sum(x=>x.GiorniDetrazioni).ToInt();
            // The current payslip's days are added whole only for a paid payslip in the first
            // half-year. Otherwise only the part of bridator pay period up to 30 June is added.
            if (MeseCorrente <= 6 && CedolinoCorrente.GiorniDetrazioni.HasValue && CedolinoCorrente.swCedolinoNonPagato != true)
                giorni += CedolinoCorrente.GiorniDetrazioni.Value;
            else
            {
                DateTime dtMaxDL342020 = new DateTime(2020, 6, 30);
                if (!CedolinoCorrente.DataInizioCompenso.IsNullOrZero())
                {
                    if (CedolinoCorrente.DataFineCompenso<=dtMaxDL342020)
                        giorni += CedolinoCorrente.GiorniDetrazioni.Value;
                    else if (CedolinoCorrente.DataInizioCompenso<dtMaxDL342020)
                    {
                        giorni += dtMaxDL342020.Subtract(CedolinoCorrente.DataInizioCompenso.Value).Days + 1;
                        // This caps the first-half total at 181 days.
                        if (giorni > 181) giorni = 181;
                    }
                }
            }
            // Days from earlier employments are included, minus their second-half days, so only
            // first-half days remain.
            giorni += (int)DatoRapportiPrecedenti("GiorniDetrazioni")
                - (int)DatoRapportiPrecedenti("GiorniDetrazioniSecondoSemestre");
            // When February history totals 29 days, one day is taken off the count.
            if (StoricoCedoliniFiscale.Where(x => x.MeseCompetenza % 100 == 2).Sum(x => x.GiorniDetrazioni).ToInt() == 29) giorni--;
        }
        if (InfoGlobali.LicenzaUso == "21" && AttivitaCorrente.TipoPaghe == "E") return;
        decimal bonusSuperamento = DatoStorico(StoricoCedoliniFiscale, "BonusDL662014") + DatoRapportiPrecedenti("BonusDL662014");
        bool swBypassReddito = false;
        // The bonus already paid in the year, from this payroll's fiscal history plus earlier
        // employments, is handled here in one of three ways. It is recovered in full when the
        // employee is excluded, income reaches limiteMax, or net annual tax is zero or less. For
        // 2020 the safeguard clause can bypass this instead.
        if (DipendenteCorrente.RapportoLavoro.swEsclusioneBonusDL662014 == true || reddito >= limiteMax
            || CedolinoCorrente.Piede.ImpostaLordaAnno.ToDecimal() - CedolinoCorrente.Piede.DetrazionePersonale.ToDecimal() <= 0)
        {
            if (AnnoCorrente == 2020 && bonusSuperamento > 0)
            {
                // Anno 2020 - clausola di salvaguardia
                if (DatoStorico(StoricoCedoliniFiscale, "OreCig") != 0 && reddito <= limiteMax)
                {
                    if (MessageBox.Show("Applico clausola di salvaguardia bonus?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.Yes) == MessageBoxResult.Yes)
                    {
                        // IMPOSTO REDDITO SALVAGUARDIA
                        CedolinoCorrente.Piede.RedditoSalvaguardia = provider.CalcolaSalvaguardiaBonus(AnnoCorrente, DipendenteCorrente) + CedolinoCorrente.Piede.ImponibileFiscaleAnno;
                        swBypassReddito = true;
                    }
                }
            }
            if (!swBypassReddito)
            {
                // The recovery is posted as a negative amount unless this payslip is flagged to
                // skip the repayment. A zero balance posts nothing, but the method still returns.
                if (bonusSuperamento != 0 && CedolinoCorrente.swEsclusioneRestituzioneBonusDL342020 != true)
                {
                    CedolinoCorrente.Piede.BonusDL662014 = bonusSuperamento * -1;
                    AggiungiVoceCorpoAutomatica("A", 60, CedolinoCorrente.Piede.BonusDL662014);
                }
                return;
            }
        }
        decimal bonus = 640;
        if (AnnoCorrente >= 2015) bonus = 960;
        if (reddito > limiteMin)
            bonus = Math.Round(bonus * (1m - ((reddito - limiteMin) / 2000m)), 2);
        if (CedolinoCorrente.Piede.ImpostaLordaAnno - CedolinoCorrente.Piede.DetrazionePersonale.ToDecimal() > 0 || swBypassReddito)
        {
            // The year-end bonus is prorated on detraction days, with previous payments netted.
            // Example: 960 * 182 / 365 = 478.68, minus 400 paid = 78.68 posted.
            CedolinoCorrente.Piede.BonusDL662014 = Math.Round(bonus * giorni / 365, 2);
            CalcoloCedolini.Model.Cedolinipiede piede = CedolinoCorrente.Piede;
            piede.BonusDL662014 = piede.BonusDL662014 - bonusSuperamento;
            // An adjustment of 2.65 or less in absolute value is not posted, and the field is
            // cleared to null.
            if (Math.Abs(piede.BonusDL662014.Value) > 2.65m)
            {
                AggiungiVoceCorpoAutomatica("A", 60, CedolinoCorrente.Piede.BonusDL662014);
            }
            else
            {
                piede.BonusDL662014 = null;
            }
        }
    }
    #endregion


    #region Calcoli Bonus DL32/2020
    /// <summary>
    /// Monthly DL3/2020 bonus. The day and detraction logic mirrors the DL66/2014 method, but it
    /// uses a flat daily rate.
    /// </summary>
    private void CalcoloMensileBonusDL32020(NucleoFamiliare nucleofamiliare)
    {
        if (AttivitaCorrente.TipoPaghe == "F") return;
        decimal limiteMin = 28000; // limite da verificare periodicamente
        // From 2022 the income ceiling drops to 15000. Unlike the DL66 bonus, there is no taper:
        // income above limiteMin gives nothing.
        if (AnnoCorrente >= 2022) limiteMin = 15000;
        if (InfoGlobali.LicenzaUso == "21" && AttivitaCorrente.TipoPaghe == "E") return;
        decimal reddito = nucleofamiliare.Reddito;
        // Determinazione giorni CdL
        int giorni = 0;
        if (DipendenteCorrente.swAgricoloOTD && !DipendenteCorrente.Rapportolavorovarianti.GiornatePrevisteAgricoli.IsNullOrZero())
        {
            giorni = (int)(DipendenteCorrente.Rapportolavorovarianti.GiornatePrevisteAgricoli * 1.2m)
                + (int)DatoRapportiPrecedenti("GiorniDetrazioni");
            giorni -= (int)DatoStorico(StoricoCedolini, "GiorniDetrazioni");
            giorni += (int)DatoStorico(StoricoCedoliniFiscale, "GiorniDetrazioni");
            reddito = Math.Round((decimal)CedolinoCorrente.Piede.ImponibileFiscale / (decimal)CedolinoCorrente.GiorniDetrazioni * giorni, 0);
        }

        // Verifiche
        if (reddito > limiteMin)
        {
            return;
        }
        // Calcolo importo da corrispondere
        decimal bonus = 1200;
        // The daily rate is fixed at 1200 over 365 days. For 2020 it is 600 over 184 days, about
        // 3.26 a day.
        decimal bonusOra = bonus / 365;
        if (AnnoCorrente == 2020)
        {
            bonus = 600;
            bonusOra = bonus / 184;
        }
        DateTime dInizioBonus = new DateTime(AnnoCorrente, 1, 1);
        DateTime dInizioBonusAnnuale = new DateTime(AnnoCorrente, 1, 1);
        DateTime dFineBonus = new DateTime(AnnoCorrente, 12, 31);
        if (DipendenteCorrente.RapportoLavoro.DataAssunzione > dInizioBonus) dInizioBonus = DipendenteCorrente.RapportoLavoro.DataAssunzione;
        if (DipendenteCorrente.RapportoLavoro.DataAssunzione > dInizioBonusAnnuale) dInizioBonusAnnuale = DipendenteCorrente.RapportoLavoro.DataAssunzione;
        if (!DipendenteCorrente.RapportoLavoro.DataTerminePrevista.IsNullOrZero() && DipendenteCorrente.RapportoLavoro.DataTerminePrevista.Value.Year >= AnnoCorrente
            && DipendenteCorrente.RapportoLavoro.DataTerminePrevista < dFineBonus)
            dFineBonus = DipendenteCorrente.RapportoLavoro.DataTerminePrevista.Value;
        int giorniRapporto = dFineBonus.Subtract(dInizioBonus).Days + 1
            + (int)DatoRapportiPrecedenti("GiorniDetrazioni");
        if (DipendenteCorrente.RapportoLavoro.DataAssunzione.Year == AnnoCorrente)
        {
            dInizioBonusAnnuale = new DateTime(AnnoCorrente, MeseCorrente, 1);
            if (DipendenteCorrente.RapportoLavoro.DataAssunzione > dInizioBonusAnnuale) dInizioBonusAnnuale = DipendenteCorrente.RapportoLavoro.DataAssunzione;
            giorniRapporto = dFineBonus.Subtract(dInizioBonusAnnuale).Days + 1
                + (int)DatoStorico(StoricoCedoliniFiscale, "GiorniDetrazioni") + (int)DatoRapportiPrecedenti("GiorniDetrazioni");
        }
        int giorniStorico = dFineBonus.Subtract(dInizioBonusAnnuale).Days + 1;
        if (DipendenteCorrente.RapportoLavoro.DataAssunzione.Year == AnnoCorrente && DipendenteCorrente.swAgricoloOTD && !DipendenteCorrente.Rapportolavorovarianti.GiornatePrevisteAgricoli.IsNullOrZero())
        {
            giorniRapporto = giorni;
            giorniStorico = giorni - (int)DatoStorico(StoricoCedoliniFiscale, "GiorniDetrazioni");
            // This is clamped to 0 rather than returning. The daily rate here does not depend on
            // giorniStorico.
            if (giorniStorico < 0) giorniStorico = 0;
        }
        decimal imposta = 0;
        decimal detrazione = 0;
        // 2022: modifica acconto fisso
        NucleoFamiliare nf = new NucleoFamiliare(DipendenteCorrente.Anagrafica.Id, AnnoCorrente);
        GestioneDB.CopiaProprieta(nucleofamiliare, nf);
        if (nf.AliquotaFissa != 0 && nf.swAlqFissaConguaglio) imposta = Math.Round(reddito * nf.AliquotaFissa / 100, 2);
        else imposta = CalcoloImposte.ImpostaOrdinaria(AnnoCorrente, TipoCalcolo.Conguaglio, reddito);
        nf.TipoCalcoloDetrazioni = TipoCalcoloDetrazioni.Semplificata;
        nf.stringaStatoCivile = DipendenteCorrente.Anagrafica.StatoCivile;
        if (!DipendenteCorrente.RapportoLavoro.DataTerminePrevista.IsNullOrZero()) nf.TipoAssunzione = "D";
        if (LibreriaPaghe.Varie.swApprendista(DipendenteCorrente.Qualifica.QualificaAssicurativa) && string.IsNullOrEmpty(DipendenteCorrente.RapportoLavoro.TipoStagionali))
            nf.TipoAssunzione = "I";
        if (nf.swDetrazioniAnnualiMesiLavorati) nf.TipoCalcoloDetrazioni = TipoCalcoloDetrazioni.AltroContribuente;
        nf.NumeroGiorni = giorniRapporto;
        if (!CedolinoCorrente.swEsclusioneDetrazione.GetValueOrDefault())
        {
            nf.CalcoloDetrazioni();
            detrazione = nf.DetrazionePersonale;
        }
        if (imposta - detrazione > 0)
        {
            CedolinoCorrente.Piede.BonusDL32020 = Math.Round(bonusOra * (decimal)CedolinoCorrente.GiorniDetrazioni, 2);
            // Code 62 is the pay item carrying the DL3/2020 bonus.
            AggiungiVoceCorpoAutomatica("A", 62, CedolinoCorrente.Piede.BonusDL32020);
        }
    }
    #endregion

}
}

namespace CalcoloCedolini.VVModel
{
    using CalcoloCedolini.DataAccess;
    using CalcoloCedolini.Model;
    using Libreria;
    using Microsoft.EntityFrameworkCore;
    using StampaMalattie;
    using StampaMalattieEdili;
    using System;
    using System.Linq;
    using System.Windows;
    public partial class CalcoloCedoliniVVM : System.ComponentModel.INotifyPropertyChanged
    {
        private void CalcoloAnnualeBonusDL32020(decimal reddito)
        {
            int aa = CedolinitipiCorrente.AACertificazione;
            if (AttivitaCorrente.TipoPaghe == "F") return;

            // The threshold drops to 15000 from certification year 2022.
            decimal soglia = 28000;
            if (aa >= 2022)
                soglia = 15000;


            if (InfoGlobali.LicenzaUso == "21" && AttivitaCorrente.TipoPaghe == "E") return;

            // Ver. 1.1 Verifico se posso fare la clausloa di salvaguardia
            decimal BonusAggiuntivo = DatoStorico(StoricoCedoliniFiscale, "BonusDL32020") + DatoRapportiPrecedenti("BonusDL32020");

            bool SalvaguardiaBonus = false;
            if (!CedolinoCorrente.Piede.RedditoSalvaguardia.IsNullOrZero()) SalvaguardiaBonus = true;

            // The bonus is not due when excluded, when income reaches the threshold, or when gross
            // tax net of the personal deduction is zero or negative.
            if (DipendenteCorrente.RapportoLavoro.swEsclusioneBonusDL662014 == true || reddito >= soglia || FunzioniNumeriche.ToDecimal(CedolinoCorrente.Piede.ImpostaLordaAnno) - FunzioniNumeriche.ToDecimal(CedolinoCorrente.Piede.DetrazionePersonale) <= 0)
            {
                // Modifica Ver. 1.1
                if (AnnoCorrente == 2020 && BonusAggiuntivo > 0 && reddito <= soglia)
                {
                    if (!SalvaguardiaBonus)
                    {
                        // The safeguard clause is offered only for 2020 with short-time work hours
                        // in history and bonus already paid.
                        if (DatoStorico(StoricoCedoliniFiscale, "OreCig") != 0)
                        {
                            if (MessageBox.Show("Applico clausola di salvaguardia bonus?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.Yes) == MessageBoxResult.Yes)
                            {
                                {
                                    // Safeguard income adds the provider's figure to this year's
                                    // taxable income; once set, later runs skip the question.
                                    CedolinoCorrente.Piede.RedditoSalvaguardia = provider.CalcolaSalvaguardiaBonus(AnnoCorrente, DipendenteCorrente) + CedolinoCorrente.Piede.ImponibileFiscaleAnno;
                                    SalvaguardiaBonus = true;
                                }
                            }
                        }
                    }
                }

                if (!SalvaguardiaBonus)
                {
                    // Ver. 1.1 differenzio a secondo che ci sia già un bonus dell'anno precedente
                    if (BonusAggiuntivo != 0 && CedolinoCorrente.swEsclusioneRestituzioneBonusDL342020 != true)
                    {
                        DateTime Dal;
                        DateTime Al;

                        InfoGlobali.DateMese(MeseCorrente, AnnoCorrente, out Dal, out Al);
                        bool Forza = false;
                        // A termination on or before month end forces one-shot recovery, since no
                        // later payslips remain for instalments.
                        if (DipendenteCorrente.RapportoLavoro.DataLicenziamento != null && DipendenteCorrente.RapportoLavoro.DataLicenziamento <= Al)
                            Forza = true;

                        // These licences may choose one-shot recovery even above 60; the question
                        // is skipped when it is already forced.
                        if ((InfoGlobali.LicenzaUso == "771" || InfoGlobali.LicenzaUso == "1021" || InfoGlobali.LicenzaUso == "999" || InfoGlobali.LicenzaUso == "834" || InfoGlobali.LicenzaUso == "984" || InfoGlobali.LicenzaUso == "894" || InfoGlobali.LicenzaUso == "599") && BonusAggiuntivo >= 60 && !Forza)
                        {
                            if (MessageBox.Show("Vuoi trattenere il bonus in un'unica soluzione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.Yes) == MessageBoxResult.Yes)
                                Forza = true;
                        }

                        // Up to 60, or when the employment ends within this month, the whole
                        // amount paid is withheld at once.
                        if (BonusAggiuntivo <= 60 || Forza)
                        {
                            CedolinoCorrente.Piede.BonusDL32020 = BonusAggiuntivo * (decimal)-1;
                            AggiungiVoceCorpoAutomatica("A", 62, CedolinoCorrente.Piede.BonusDL32020);
                        }
                        else
                        {
                            // Instalment recovery: one eighth is withheld now, e.g. 480 gives
                            // 60.00 this month and 420.00 still owed; a "D" payslip withholds
                            // nothing and leaves the full amount owed.
                            decimal BonusMese = FunzioniNumeriche.Arrotonda(BonusAggiuntivo / 8, 2);
                            if (CedolinitipiCorrente.Tipo == "D") BonusMese = 0;

                            decimal BonusRecuperare = BonusAggiuntivo - BonusMese;
                            CedolinoCorrente.Piede.BonusDL32020 = BonusMese * (decimal)-1;
                            if (BonusMese != 0)
                                AggiungiVoceCorpoAutomatica("A", 63, BonusMese);

                            CedolinoCorrente.Piede.BonusDL32020Dovuto = BonusRecuperare;
                            AggiungiVoceCorpoAutomatica("A", 64, CedolinoCorrente.Piede.BonusDL32020Dovuto);

                        }
                    }

                    // Without safeguard the bonus is not due, so the routine stops after recovery
                    // unless restitution is excluded.
                    if (CedolinoCorrente.swEsclusioneRestituzioneBonusDL342020 != true)
                        return;
                }
            }

            decimal bonus = 1200;
            int GiorniDetrazioni = FunzioniNumeriche.ToInt(CedolinoCorrente.Piede.GiorniDetrazioniAnno);
            if (CedolinitipiCorrente.AACertificazione == 2020)
            {
                bonus = 600;
                // Aggiungo anche se necessitano i giorni dello storico del secondo semestre
                GiorniDetrazioni = FunzioniNumeriche.ToInt(StoricoCedoliniFiscale.Where(x => (x.MeseCompetenza % 100) >= 7).Sum(x => x.GiorniDetrazioni));
                // E anche i giorni del rapporto precedente
                GiorniDetrazioni += (int)DatoRapportiPrecedenti("GiorniDetrazioniSecondoSemestre");

                if (MeseCorrente >= 7 && CedolinoCorrente.GiorniDetrazioni.HasValue && CedolinoCorrente.swCedolinoNonPagato != true)
                {
                    if (CedolinoCorrente.DataInizioCompenso.IsNullOrZero())
                        GiorniDetrazioni += CedolinoCorrente.GiorniDetrazioni.Value;
                    else
                    {
                        // Arcoobaleno viene prese come intere il mese
                        DateTime aggancio20202 = new DateTime(2020, 7, 1);
                        // A period starting on or after 1 July keeps the payslip's own day count.
                        if (CedolinoCorrente.DataInizioCompenso >= aggancio20202)
                            GiorniDetrazioni += CedolinoCorrente.GiorniDetrazioni.Value;
                        else
                        {
                            // Ho ricalcolato i giorni a parte su base giornaliera
                            GiorniDetrazioni += ((TimeSpan)(CedolinoCorrente.DataFineCompenso - aggancio20202)).Days + 1;
                        }

                    }
                }
            }

            // With safeguard or excluded restitution the bonus is computed even when no net tax is
            // due.
            if ((CedolinoCorrente.Piede.ImpostaLordaAnno - FunzioniNumeriche.ToDecimal(CedolinoCorrente.Piede.DetrazionePersonale)) > 0
                || CedolinoCorrente.swEsclusioneRestituzioneBonusDL342020 == true
                || SalvaguardiaBonus)
            {

                if (CedolinitipiCorrente.AACertificazione == 2020)
                    CedolinoCorrente.Piede.BonusDL32020 = Math.Round(bonus * GiorniDetrazioni / 184, 2);
                else
                    CedolinoCorrente.Piede.BonusDL32020 = Math.Round(bonus * GiorniDetrazioni / 365, 2);

                // What was already paid this year or in earlier employment relationships is netted
                // out, so only the difference is posted.
                CedolinoCorrente.Piede.BonusDL32020 -= BonusAggiuntivo;
                AggiungiVoceCorpoAutomatica("A", 62, CedolinoCorrente.Piede.BonusDL32020);
            }
        }

    }
}

namespace CalcoloCedolini.VVModel
{
    using Libreria;
    using System;
    using System.Collections.Generic;
    using System.ComponentModel;
    using System.Runtime.CompilerServices;
    using static Libreria.FunzioniNumeriche;
    using Model = CalcoloCedolini.Model;
public partial class CalcoloCedoliniVVM: INotifyPropertyChanged
{
    /// <summary>
    /// Calcolo dei rimborsi e delle trattenute da 730 per il dipendente
    /// </summary>
    void Calcolo730()
    {
		// Interest rate applied per month of deferral to every withheld instalment; it is
		// multiplied by (MeseCorrente - 7), so months up to July carry no interest.
		Decimal im3213 = 0.0033M;
		// First month of 730 processing. It defaults to July, and MeseIniziale replaces it only
		// when it is between 6 and 12; any other value is ignored.
		int MeseINPSTR = 7;
		if (DipendenteCorrente.Dati730.MeseIniziale != null)
			if (DipendenteCorrente.Dati730.MeseIniziale >= 6 &&
					DipendenteCorrente.Dati730.MeseIniziale <= 12)
				MeseINPSTR = DipendenteCorrente.Dati730.MeseIniziale.Value;

		// 730 items are handled only on payslips flagged swRateo730, of a type other than "A", and
		// from the first 730 month onward. Earlier months leave every AF field of the footer
		// untouched.
		if (CedolinoCorrente.swRateo730.GetValueOrDefault()
					&& CedolinitipiCorrente.Tipo != "A"
					&& MeseCorrente >= MeseINPSTR)
		{
			Decimal datoNumerico = 0;
			Decimal DatoStoricoNumerico = 0;
			Decimal diff = 0;
			Decimal SommaIntRegCom = 0;
			Decimal ImpMensile = 0;
			int nrate = 1;

			// Number of instalments is 1 to 6; null, zero or a value above 6 falls back to a
			// single instalment.
			if (DipendenteCorrente.Dati730.NumeroRate != null && DipendenteCorrente.Dati730.NumeroRate != 0 && DipendenteCorrente.Dati730.NumeroRate <= 6)
				nrate = DipendenteCorrente.Dati730.NumeroRate.Value;
			// Credits are refunded in one go, never split over instalments. Only the part not yet
			// refunded on earlier payslips (diff) is paid, so re-running a month with the same
			// history pays nothing more.
			if (!DipendenteCorrente.Dati730.IrpefDaRimborsare.IsNullOrZero())
			{
				datoNumerico = (Decimal)DipendenteCorrente.Dati730.IrpefDaRimborsare;
				DatoStoricoNumerico = DatoStorico(StoricoCedoliniFiscale, "AFCreditoIrpef");
				diff = datoNumerico - DatoStoricoNumerico;
				if (diff != 0)
				{
					AggiungiVoceCorpoAutomatica("A", 3, diff, null);
					CedolinoCorrente.Piede.AFCreditoIrpef = diff;
				}
			}
			if (!DipendenteCorrente.Dati730.IrpefDaRimborsareConiuge.IsNullOrZero())
			{
				datoNumerico = (Decimal)DipendenteCorrente.Dati730.IrpefDaRimborsareConiuge;
				DatoStoricoNumerico = DatoStorico(StoricoCedoliniFiscale, "AFCreditoIrpefConiuge");
				diff = datoNumerico - DatoStoricoNumerico;
				if (diff != 0)
				{
					AggiungiVoceCorpoAutomatica("A", 53, diff, null);
					CedolinoCorrente.Piede.AFCreditoIrpefConiuge = diff;
				}
			}
			// Employee and spouse amounts of the same kind are summed into one body item, while
			// the footer keeps them apart. SommaIntRegCom is reset before each kind so totals
			// never leak into the next item.
			SommaIntRegCom = 0;
			if (!DipendenteCorrente.Dati730.AddizRegionaleDaRimborsare.IsNullOrZero())
			{
				datoNumerico = (Decimal)DipendenteCorrente.Dati730.AddizRegionaleDaRimborsare;
				DatoStoricoNumerico = DatoStorico(StoricoCedoliniFiscale, "AFCreditoIrpefRegionale");
				diff = datoNumerico - DatoStoricoNumerico;
				if (diff != 0)
				{
					SommaIntRegCom = SommaIntRegCom + diff;
					CedolinoCorrente.Piede.AFCreditoIrpefRegionale = diff;
				}
			}
			if (!DipendenteCorrente.Dati730.AddizRegionaleDaRimborsareConiuge.IsNullOrZero())
			{
				datoNumerico = (Decimal)DipendenteCorrente.Dati730.AddizRegionaleDaRimborsareConiuge;
				DatoStoricoNumerico = DatoStorico(StoricoCedoliniFiscale, "AFCreditoIrpefRegionaleConiuge");
				diff = datoNumerico - DatoStoricoNumerico;
				if (diff != 0)
				{
					SommaIntRegCom = SommaIntRegCom + diff;
					CedolinoCorrente.Piede.AFCreditoIrpefRegionaleConiuge = diff;
				}
			}
			if (SommaIntRegCom != 0)
				AggiungiVoceCorpoAutomatica("A", 15, SommaIntRegCom, null);
			SommaIntRegCom = 0;
			if (!DipendenteCorrente.Dati730.AddizComunaleDaRimborsare.IsNullOrZero())
			{
				datoNumerico = (Decimal)DipendenteCorrente.Dati730.AddizComunaleDaRimborsare;
				DatoStoricoNumerico = DatoStorico(StoricoCedoliniFiscale, "AFCreditoIrpefComunale");
				diff = datoNumerico - DatoStoricoNumerico;
				if (diff != 0)
				{
					SommaIntRegCom = SommaIntRegCom + diff;
					CedolinoCorrente.Piede.AFCreditoIrpefComunale = diff;
				}
			}
			if (!DipendenteCorrente.Dati730.AddizComunaleDaRimborsareConiuge.IsNullOrZero())
			{
				datoNumerico = (Decimal)DipendenteCorrente.Dati730.AddizComunaleDaRimborsareConiuge;
				DatoStoricoNumerico = DatoStorico(StoricoCedoliniFiscale, "AFCreditoIrpefComunaleConiuge");
				diff = datoNumerico - DatoStoricoNumerico;
				if (diff != 0)
				{
					SommaIntRegCom = SommaIntRegCom + diff;
					CedolinoCorrente.Piede.AFCreditoIrpefComunaleConiuge = diff;
				}
			}
			if (SommaIntRegCom != 0)
				AggiungiVoceCorpoAutomatica("A", 18, SommaIntRegCom, null);
			SommaIntRegCom = 0;
			if (!DipendenteCorrente.Dati730.CedolareSeccaDaRimborsare.IsNullOrZero())
			{
				datoNumerico = (Decimal)DipendenteCorrente.Dati730.CedolareSeccaDaRimborsare;
				DatoStoricoNumerico = DatoStorico(StoricoCedoliniFiscale, "AFCreditoCedolareSecca");
				diff = datoNumerico - DatoStoricoNumerico;
				if (diff != 0)
				{
					SommaIntRegCom = SommaIntRegCom + diff;
					CedolinoCorrente.Piede.AFCreditoCedolareSecca = diff;
				}
			}
			if (!DipendenteCorrente.Dati730.CedolareSeccaDaRimborsareConiuge.IsNullOrZero())
			{
				datoNumerico = (Decimal)DipendenteCorrente.Dati730.CedolareSeccaDaRimborsareConiuge;
				DatoStoricoNumerico = DatoStorico(StoricoCedoliniFiscale, "AFCreditoCedolareSeccaConiuge");
				diff = datoNumerico - DatoStoricoNumerico;
				if (diff != 0)
				{
					SommaIntRegCom = SommaIntRegCom + diff;
					CedolinoCorrente.Piede.AFCreditoCedolareSeccaConiuge = diff;
				}
			}
			if (SommaIntRegCom != 0)
				AggiungiVoceCorpoAutomatica("A", 56, SommaIntRegCom, null);
			// Second advance instalments are withheld only on the November payslip, and only when
			// the difference is positive; a history larger than the 730 amount never produces a
			// reversal here.
			if (MeseCorrente == 11)
			{
				SommaIntRegCom = 0;
				if (!DipendenteCorrente.Dati730.SecondaRataAcconto.IsNullOrZero())
				{
					datoNumerico = (Decimal)DipendenteCorrente.Dati730.SecondaRataAcconto;
					DatoStoricoNumerico = DatoStorico(StoricoCedoliniFiscale, "AFIrpefAcconto2");
					diff = datoNumerico - DatoStoricoNumerico;
					if (diff > 0)
					{
						SommaIntRegCom = SommaIntRegCom + diff;
						CedolinoCorrente.Piede.AFIrpefAcconto2 = diff;
					}
				}
				if (!DipendenteCorrente.Dati730.SecondaRataAccontoConiuge.IsNullOrZero())
				{
					datoNumerico = (Decimal)DipendenteCorrente.Dati730.SecondaRataAccontoConiuge;
					DatoStoricoNumerico = DatoStorico(StoricoCedoliniFiscale, "AFIrpefAcconto2Coniuge");
					diff = datoNumerico - DatoStoricoNumerico;
					if (diff > 0)
					{
						SommaIntRegCom = SommaIntRegCom + diff;
						CedolinoCorrente.Piede.AFIrpefAcconto2Coniuge = diff;
					}
				}
				if (SommaIntRegCom != 0)
					AggiungiVoceCorpoAutomatica("A", 7, SommaIntRegCom, null);
				SommaIntRegCom = 0;
				if (!DipendenteCorrente.Dati730.SecondoAccontoCedolareSecca.IsNullOrZero())
				{
					datoNumerico = (Decimal)DipendenteCorrente.Dati730.SecondoAccontoCedolareSecca;
					DatoStoricoNumerico = DatoStorico(StoricoCedoliniFiscale, "AFCedolareSeccaAcconto2");
					diff = datoNumerico - DatoStoricoNumerico;
					if (diff > 0)
					{
						SommaIntRegCom = SommaIntRegCom + diff;
						CedolinoCorrente.Piede.AFCedolareSeccaAcconto2 = diff;
					}
				}
				if (!DipendenteCorrente.Dati730.SecondoAccontoCedolareSeccaConiuge.IsNullOrZero())
				{
					datoNumerico = (Decimal)DipendenteCorrente.Dati730.SecondoAccontoCedolareSeccaConiuge;
					DatoStoricoNumerico = DatoStorico(StoricoCedoliniFiscale, "AFCedolareSeccaAcconto2Coniuge");
					diff = datoNumerico - DatoStoricoNumerico;
					if (diff > 0)
					{
						SommaIntRegCom = SommaIntRegCom + diff;
						CedolinoCorrente.Piede.AFCedolareSeccaAcconto2Coniuge = diff;
					}
				}
				if (SommaIntRegCom != 0)
					AggiungiVoceCorpoAutomatica("A", 58, SommaIntRegCom, null);
			}
			Decimal INPS = 0;
			// History is read even when the 730 amount is null or zero. In that case datoNumerico
			// stays 0 and diff becomes the negative of what was already withheld, which reverses
			// it on this payslip.
			DatoStoricoNumerico = DatoStorico(StoricoCedoliniFiscale, "AFIrpef");
			datoNumerico = 0;
			if (!DipendenteCorrente.Dati730.IrpefDaTrattenere.IsNullOrZero())
			{
				datoNumerico = (Decimal)DipendenteCorrente.Dati730.IrpefDaTrattenere;
			}
			diff = datoNumerico - DatoStoricoNumerico;
			if (diff != 0)
			{
				// Instalment amount is the whole 730 figure divided by nrate, not the remaining
				// difference. Example: 100.00 over 3 instalments starting in July gives 33.33 in
				// July and August.
				ImpMensile = Decimal.Round(datoNumerico / nrate, 2);
				if (datoNumerico > diff)
					datoNumerico = diff;
				// In the last instalment month (nrate + MeseINPSTR - 1) and in December or later,
				// the whole remaining difference is withheld. This absorbs rounding: 100.00 -
				// 66.66 = 33.34 in September. It also closes any balance left by late starts in
				// December.
				if ((nrate + MeseINPSTR - 1) == MeseCorrente || MeseCorrente >= 12)
					ImpMensile = diff;
				// Withholdings go on body item 1 and the AFIrpef footer field; the footer value is
				// what DatoStorico reads back on later payslips.
				if (ImpMensile != 0)
				{
					AggiungiVoceCorpoAutomatica("A", 1, ImpMensile, null);
					CedolinoCorrente.Piede.AFIrpef = ImpMensile;
					// Interest is added only on positive instalments after July. Example: 300.00
					// withheld in September gives 300.00 * 0.0033 * 2 = 1.98.
					if (MeseCorrente > 7 && ImpMensile > 0)
						INPS = INPS + Decimal.Round(ImpMensile * im3213 * (MeseCorrente - 7), 2);
				}
			}
			// The spouse amount is processed only when present and diff is positive, so unlike the
			// employee's own tax, a lower spouse figure never reverses earlier withholdings.
			if (!DipendenteCorrente.Dati730.IrpefDaTrattenereConiuge.IsNullOrZero())
			{
				datoNumerico = (Decimal)DipendenteCorrente.Dati730.IrpefDaTrattenereConiuge;
				DatoStoricoNumerico = DatoStorico(StoricoCedoliniFiscale, "AFIrpefConiuge");
				diff = datoNumerico - DatoStoricoNumerico;
				if (diff > 0)
				{
					ImpMensile = Decimal.Round(datoNumerico / nrate, 2);
					if (datoNumerico > diff)
						datoNumerico = diff;
					if ((nrate + MeseINPSTR - 1) == MeseCorrente || MeseCorrente >= 12)
						ImpMensile = diff;
					AggiungiVoceCorpoAutomatica("A", 51, ImpMensile, null);
					CedolinoCorrente.Piede.AFIrpefConiuge = ImpMensile;
					if (MeseCorrente > 7)
						INPS = INPS + Decimal.Round(ImpMensile * im3213 * (MeseCorrente - 7), 2);
				}
			}

			SommaIntRegCom = 0;
			DatoStoricoNumerico = DatoStorico(StoricoCedoliniFiscale, "AFIrpefRegionale");
			datoNumerico = 0;
			if (!DipendenteCorrente.Dati730.AddizRegionaleDaTrattenere.IsNullOrZero())
			{
				datoNumerico = (Decimal)DipendenteCorrente.Dati730.AddizRegionaleDaTrattenere;
			}
			diff = datoNumerico - DatoStoricoNumerico;
			if (diff != 0)
			{
				// Regional and municipal surtaxes follow the same instalment rule as the tax
				// above; employee and spouse parts accumulate into SommaIntRegCom and go on item
				// 14.
				ImpMensile = Decimal.Round(datoNumerico / nrate, 2);
				if (datoNumerico > diff)
					datoNumerico = diff;
				if ((nrate + MeseINPSTR - 1) == MeseCorrente || MeseCorrente >= 12)
					ImpMensile = diff;
				SommaIntRegCom = SommaIntRegCom + ImpMensile;
				CedolinoCorrente.Piede.AFIrpefRegionale = ImpMensile;
				if (MeseCorrente > 7 && ImpMensile > 0)
					INPS = INPS + Decimal.Round(ImpMensile * im3213 * (MeseCorrente - 7), 2);
			}
			DatoStoricoNumerico = DatoStorico(StoricoCedoliniFiscale, "AFIrpefRegionaleConiuge");
			datoNumerico = 0;
			if (!DipendenteCorrente.Dati730.AddizRegionaleDaTrattenereConiuge.IsNullOrZero())
			{
				datoNumerico = (Decimal)DipendenteCorrente.Dati730.AddizRegionaleDaTrattenereConiuge;
			}
			diff = datoNumerico - DatoStoricoNumerico;
			if (diff != 0)
			{
				ImpMensile = Decimal.Round(datoNumerico / nrate, 2);
				if (datoNumerico > diff)
					datoNumerico = diff;
				if ((nrate + MeseINPSTR - 1) == MeseCorrente || MeseCorrente >= 12)
					ImpMensile = diff;
				SommaIntRegCom = SommaIntRegCom + ImpMensile;
				CedolinoCorrente.Piede.AFIrpefRegionaleConiuge = ImpMensile;
				if (MeseCorrente > 7 && ImpMensile > 0)
					INPS = INPS + Decimal.Round(ImpMensile * im3213 * (MeseCorrente - 7), 2);
			}
			if (SommaIntRegCom != 0)
				AggiungiVoceCorpoAutomatica("A", 14, SommaIntRegCom, null);
			SommaIntRegCom = 0;
			DatoStoricoNumerico = DatoStorico(StoricoCedoliniFiscale, "AFIrpefComunale");
			datoNumerico = 0;
			if (!DipendenteCorrente.Dati730.AddizComunaleDaTrattenere.IsNullOrZero())
			{
				datoNumerico = (Decimal)DipendenteCorrente.Dati730.AddizComunaleDaTrattenere;
			}
			diff = datoNumerico - DatoStoricoNumerico;
			if (diff != 0)
			{
				ImpMensile = Decimal.Round(datoNumerico / nrate, 2);
				if (datoNumerico > diff)
					datoNumerico = diff;
				// For the employee's own municipal surtax, a negative difference on an adjustment
				// payslip (swConguaglio) is returned in full at once, instead of one instalment at
				// a time.
				if (((nrate + MeseINPSTR - 1) == MeseCorrente || MeseCorrente >= 12) ||
					(diff < 0 && CedolinoCorrente.swConguaglio.GetValueOrDefault()))
					ImpMensile = diff;
				SommaIntRegCom = SommaIntRegCom + ImpMensile;
				CedolinoCorrente.Piede.AFIrpefComunale = ImpMensile;
				if (MeseCorrente > 7 && ImpMensile > 0)
					INPS = INPS + Decimal.Round(ImpMensile * im3213 * (MeseCorrente - 7), 2);
			}
			DatoStoricoNumerico = DatoStorico(StoricoCedoliniFiscale, "AFIrpefComunaleConiuge");
			datoNumerico = 0;
			if (!DipendenteCorrente.Dati730.AddizComunaleDaTrattenereConiuge.IsNullOrZero())
			{
				datoNumerico = (Decimal)DipendenteCorrente.Dati730.AddizComunaleDaTrattenereConiuge;
			}
			diff = datoNumerico - DatoStoricoNumerico;
			if (diff != 0)
			{
				ImpMensile = Decimal.Round(datoNumerico / nrate, 2);
				if (datoNumerico > diff)
					datoNumerico = diff;
				if ((nrate + MeseINPSTR - 1) == MeseCorrente || MeseCorrente >= 12)
					ImpMensile = diff;
				SommaIntRegCom = SommaIntRegCom + ImpMensile;
				CedolinoCorrente.Piede.AFIrpefComunaleConiuge = ImpMensile;
				if (MeseCorrente > 7 && ImpMensile != 0)
					INPS = INPS + Decimal.Round(ImpMensile * im3213 * (MeseCorrente - 7), 2);
			}
			if (SommaIntRegCom != 0)
				AggiungiVoceCorpoAutomatica("A", 17, SommaIntRegCom, null);
			SommaIntRegCom = 0;
			// This condition holds when the 730 advance is non-null and non-zero, or on the
			// December payslip when LicenzaUso is "28". In the second case the value may be null,
			// which is why ToDecimal is used instead of a cast.
			if (!((DipendenteCorrente.Dati730.AccontoComunaleDaTrattenere.IsNullOrZero() == false || (MeseCorrente == 12 && InfoGlobali.LicenzaUso == "28")) == false)){ 
				datoNumerico = ToDecimal(DipendenteCorrente.Dati730.AccontoComunaleDaTrattenere);
				DatoStoricoNumerico = DatoStorico(StoricoCedoliniFiscale, "AFAccontoIrpefComunale");
				diff = datoNumerico - DatoStoricoNumerico;
				if (diff != 0)
				{
					// With a zero 730 amount and earlier history, ImpMensile starts at 0. Only in
					// the last instalment month or in December does it become the negative diff.
					ImpMensile = Decimal.Round(datoNumerico / nrate, 2);
					if (datoNumerico > diff)
						datoNumerico = diff;
					if ((nrate + MeseINPSTR - 1) == MeseCorrente || MeseCorrente >= 12)
						ImpMensile = diff;
					SommaIntRegCom = SommaIntRegCom + ImpMensile;
					CedolinoCorrente.Piede.AFAccontoIrpefComunale = ImpMensile;
					if (ImpMensile > 0)
					{
						if (MeseCorrente > 7)
							INPS = INPS + Decimal.Round(ImpMensile * im3213 * (MeseCorrente - 7), 2);
					}
				}
			}
			if (!((DipendenteCorrente.Dati730.AccontoComunaleDaTrattenereConiuge.IsNullOrZero() == false || (MeseCorrente == 12 && InfoGlobali.LicenzaUso == "28")) == false))
			{
				datoNumerico = ToDecimal(DipendenteCorrente.Dati730.AccontoComunaleDaTrattenereConiuge);
				DatoStoricoNumerico = DatoStorico(StoricoCedoliniFiscale, "AFAccontoIrpefComunaleConiuge");
				diff = datoNumerico - DatoStoricoNumerico;
				if (diff != 0)
				{
					ImpMensile = Decimal.Round(datoNumerico / nrate, 2);
					if (datoNumerico > diff)
						datoNumerico = diff;
					if ((nrate + MeseINPSTR - 1) == MeseCorrente || MeseCorrente >= 12)
						ImpMensile = diff;
					SommaIntRegCom = SommaIntRegCom + ImpMensile;
					CedolinoCorrente.Piede.AFAccontoIrpefComunaleConiuge = ImpMensile;
					if (ImpMensile > 0)
					{
						if (MeseCorrente > 7)
							INPS = INPS + Decimal.Round(ImpMensile * im3213 * (MeseCorrente - 7), 2);
					}
				}
			}
			if (SommaIntRegCom != 0)
			{
				AggiungiVoceCorpoAutomatica("A", 34, SommaIntRegCom, null);
			}
			// First advance instalments for the employee and spouse are read from history even
			// when absent from the 730. They are summed on item 5.
			SommaIntRegCom = 0;
			DatoStoricoNumerico = DatoStorico(StoricoCedoliniFiscale, "AFIrpefAcconto1");
			datoNumerico = 0;
			if (!DipendenteCorrente.Dati730.PrimaRataAcconto.IsNullOrZero())
			{
				datoNumerico = (Decimal)DipendenteCorrente.Dati730.PrimaRataAcconto;
			}
			diff = datoNumerico - DatoStoricoNumerico;
			if (diff != 0)
			{
				ImpMensile = Decimal.Round(datoNumerico / nrate, 2);
				if (datoNumerico > diff)
					datoNumerico = diff;
				if ((nrate + MeseINPSTR - 1) == MeseCorrente || MeseCorrente >= 12)
					ImpMensile = diff;
				SommaIntRegCom = SommaIntRegCom + ImpMensile;
				CedolinoCorrente.Piede.AFIrpefAcconto1 = ImpMensile;
				if (MeseCorrente > 7 && ImpMensile > 0)
					INPS = INPS + Decimal.Round(ImpMensile * im3213 * (MeseCorrente - 7), 2);
			}
			DatoStoricoNumerico = DatoStorico(StoricoCedoliniFiscale, "AFIrpefAcconto1Coniuge");
			datoNumerico = 0;
			if (!DipendenteCorrente.Dati730.PrimaRataAccontoConiuge.IsNullOrZero())
			{
				datoNumerico = (Decimal)DipendenteCorrente.Dati730.PrimaRataAccontoConiuge;
			}
			diff = datoNumerico - DatoStoricoNumerico;
			if (diff != 0)
			{
				ImpMensile = Decimal.Round(datoNumerico / nrate, 2);
				if (datoNumerico > diff)
					datoNumerico = diff;
				if ((nrate + MeseINPSTR - 1) == MeseCorrente || MeseCorrente >= 12)
					ImpMensile = diff;
				SommaIntRegCom = SommaIntRegCom + ImpMensile;
				CedolinoCorrente.Piede.AFIrpefAcconto1Coniuge = ImpMensile;
				if (MeseCorrente > 7 && ImpMensile > 0)
					INPS = INPS + Decimal.Round(ImpMensile * im3213 * (MeseCorrente - 7), 2);
			}
			if (SommaIntRegCom != 0)
				AggiungiVoceCorpoAutomatica("A", 5, SommaIntRegCom, null);
			SommaIntRegCom = 0;
			// Separate taxation and substitute tax advances are processed only for positive
			// differences, so amounts already withheld are never returned here.
			if (!DipendenteCorrente.Dati730.AccontoTassazioneSeparata.IsNullOrZero() && DipendenteCorrente.Dati730.AccontoTassazioneSeparata != 0)
			{
				datoNumerico = (Decimal)DipendenteCorrente.Dati730.AccontoTassazioneSeparata;
				DatoStoricoNumerico = DatoStorico(StoricoCedoliniFiscale, "AFTassazioneSeparata");
				diff = datoNumerico - DatoStoricoNumerico;
				if (diff > 0)
				{
					ImpMensile = Decimal.Round(datoNumerico / nrate, 2);
					if (datoNumerico > diff)
						datoNumerico = diff;
					if ((nrate + MeseINPSTR - 1) == MeseCorrente || MeseCorrente >= 12)
						ImpMensile = diff;
					SommaIntRegCom = SommaIntRegCom + ImpMensile;
					CedolinoCorrente.Piede.AFTassazioneSeparata = ImpMensile;
					if (MeseCorrente > 7)
						INPS = INPS + Decimal.Round(ImpMensile * im3213 * (MeseCorrente - 7), 2);
				}
			}
			if (!DipendenteCorrente.Dati730.AccontoTassazioneSeparataConiuge.IsNullOrZero() && DipendenteCorrente.Dati730.AccontoTassazioneSeparataConiuge != 0)
			{
				datoNumerico = (Decimal)DipendenteCorrente.Dati730.AccontoTassazioneSeparataConiuge;
				DatoStoricoNumerico = DatoStorico(StoricoCedoliniFiscale, "AFTassazioneSeparataConiuge");
				diff = datoNumerico - DatoStoricoNumerico;
				if (diff > 0)
				{
					ImpMensile = Decimal.Round(datoNumerico / nrate, 2);
					if (datoNumerico > diff)
						datoNumerico = diff;
					if ((nrate + MeseINPSTR - 1) == MeseCorrente || MeseCorrente >= 12)
						ImpMensile = diff;
					SommaIntRegCom = SommaIntRegCom + ImpMensile;
					CedolinoCorrente.Piede.AFTassazioneSeparataConiuge = ImpMensile;
					if (MeseCorrente > 7)
						INPS = INPS + Decimal.Round(ImpMensile * im3213 * (MeseCorrente - 7), 2);
				}
			}
			if (SommaIntRegCom != 0)
				AggiungiVoceCorpoAutomatica("A", 12, SommaIntRegCom, null);
			SommaIntRegCom = 0;
			if (!DipendenteCorrente.Dati730.ImpostaSostStraordinario.IsNullOrZero() && DipendenteCorrente.Dati730.ImpostaSostStraordinario != 0)
			{
				datoNumerico = (Decimal)DipendenteCorrente.Dati730.ImpostaSostStraordinario;
				DatoStoricoNumerico = DatoStorico(StoricoCedoliniFiscale, "AFImpostaSostitutiva");
				diff = datoNumerico - DatoStoricoNumerico;
				if (diff > 0)
				{
					ImpMensile = Decimal.Round(datoNumerico / nrate, 2);
					if (datoNumerico > diff)
						datoNumerico = diff;
					if ((nrate + MeseINPSTR - 1) == MeseCorrente || MeseCorrente >= 12)
						ImpMensile = diff;
					SommaIntRegCom = SommaIntRegCom + ImpMensile;
					CedolinoCorrente.Piede.AFImpostaSostitutiva = ImpMensile;
					if (MeseCorrente > 7)
						INPS = INPS + Decimal.Round(ImpMensile * im3213 * (MeseCorrente - 7), 2);
				}
			}
			if (!DipendenteCorrente.Dati730.ImpostaSostStraordinarioConiuge.IsNullOrZero() && DipendenteCorrente.Dati730.ImpostaSostStraordinarioConiuge != 0)
			{
				datoNumerico = (Decimal)DipendenteCorrente.Dati730.ImpostaSostStraordinarioConiuge;
				DatoStoricoNumerico = DatoStorico(StoricoCedoliniFiscale, "AFImpostaSostitutivaConiuge");
				diff = datoNumerico - DatoStoricoNumerico;
				if (diff > 0)
				{
					ImpMensile = Decimal.Round(datoNumerico / nrate, 2);
					if (datoNumerico > diff)
						datoNumerico = diff;
					if ((nrate + MeseINPSTR - 1) == MeseCorrente || MeseCorrente >= 12)
						ImpMensile = diff;
					SommaIntRegCom = SommaIntRegCom + ImpMensile;
					CedolinoCorrente.Piede.AFImpostaSostitutivaConiuge = ImpMensile;
					if (MeseCorrente > 7)
						INPS = INPS + Decimal.Round(ImpMensile * im3213 * (MeseCorrente - 7), 2);
				}
			}
			if (SommaIntRegCom != 0)
				AggiungiVoceCorpoAutomatica("A", 54, SommaIntRegCom, null);
			SommaIntRegCom = 0;
			// The employee flat-rate tax uses the same December and licence "28" condition as the
			// municipal advance; the spouse part below needs a non-zero 730 value.
			if (!((DipendenteCorrente.Dati730.CedolareSeccaDaTrattenere.IsNullOrZero() == false || (MeseCorrente == 12 && InfoGlobali.LicenzaUso == "28")) == false))
			{
				datoNumerico = ToDecimal(DipendenteCorrente.Dati730.CedolareSeccaDaTrattenere);
				DatoStoricoNumerico = DatoStorico(StoricoCedoliniFiscale, "AFCedolareSecca");
				diff = datoNumerico - DatoStoricoNumerico;
				if (diff != 0)
				{
					ImpMensile = Decimal.Round(datoNumerico / nrate, 2);
					if (datoNumerico > diff)
						datoNumerico = diff;
					if ((nrate + MeseINPSTR - 1) == MeseCorrente || MeseCorrente >= 12)
						ImpMensile = diff;
					SommaIntRegCom = SommaIntRegCom + ImpMensile;
					CedolinoCorrente.Piede.AFCedolareSecca = ImpMensile;
					if (MeseCorrente > 7)
						INPS = INPS + Decimal.Round(ImpMensile * im3213 * (MeseCorrente - 7), 2);
				}
			}
			if (!DipendenteCorrente.Dati730.CedolareSeccaDaTrattenereConiuge.IsNullOrZero())
			{
				datoNumerico = ToDecimal(DipendenteCorrente.Dati730.CedolareSeccaDaTrattenereConiuge);
				DatoStoricoNumerico = DatoStorico(StoricoCedoliniFiscale, "AFCedolareSeccaConiuge");
				diff = datoNumerico - DatoStoricoNumerico;
				if (diff != 0)
				{
					ImpMensile = Decimal.Round(datoNumerico / nrate, 2);
					if (datoNumerico > diff)
						datoNumerico = diff;
					if ((nrate + MeseINPSTR - 1) == MeseCorrente || MeseCorrente >= 12)
						ImpMensile = diff;
					SommaIntRegCom = SommaIntRegCom + ImpMensile;
					CedolinoCorrente.Piede.AFCedolareSeccaConiuge = ImpMensile;
					if (MeseCorrente > 7)
						INPS = INPS + Decimal.Round(ImpMensile * im3213 * (MeseCorrente - 7), 2);
				}
			}
			if (SommaIntRegCom != 0)
				AggiungiVoceCorpoAutomatica("A", 55, SommaIntRegCom, null);
			SommaIntRegCom = 0;
			// First flat-rate advances are withheld only for positive differences, summed on item
			// 57.
			if (!DipendenteCorrente.Dati730.PrimoAccontoCedolareSecca.IsNullOrZero())
			{
				datoNumerico = (Decimal)DipendenteCorrente.Dati730.PrimoAccontoCedolareSecca;
				DatoStoricoNumerico = DatoStorico(StoricoCedoliniFiscale, "AFCedolareSeccaAcconto1");
				diff = datoNumerico - DatoStoricoNumerico;
				if (diff > 0)
				{
					ImpMensile = Decimal.Round(datoNumerico / nrate, 2);
					if (datoNumerico > diff)
						datoNumerico = diff;
					if ((nrate + MeseINPSTR - 1) == MeseCorrente || MeseCorrente >= 12)
						ImpMensile = diff;
					SommaIntRegCom = SommaIntRegCom + ImpMensile;
					CedolinoCorrente.Piede.AFCedolareSeccaAcconto1 = ImpMensile;
					if (MeseCorrente > 7)
						INPS = INPS + Decimal.Round(ImpMensile * im3213 * (MeseCorrente - 7), 2);
				}
			}
			if (!DipendenteCorrente.Dati730.PrimoAccontoCedolareSeccaConiuge.IsNullOrZero())
			{
				datoNumerico = (Decimal)DipendenteCorrente.Dati730.PrimoAccontoCedolareSeccaConiuge;
				DatoStoricoNumerico = DatoStorico(StoricoCedoliniFiscale, "AFCedolareSeccaAcconto1Coniuge");
				diff = datoNumerico - DatoStoricoNumerico;
				if (diff > 0)
				{
					ImpMensile = Decimal.Round(datoNumerico / nrate, 2);
					if (datoNumerico > diff)
						datoNumerico = diff;
					if ((nrate + MeseINPSTR - 1) == MeseCorrente || MeseCorrente >= 12)
						ImpMensile = diff;
					SommaIntRegCom = SommaIntRegCom + ImpMensile;
					CedolinoCorrente.Piede.AFCedolareSeccaAcconto1Coniuge = ImpMensile;
					if (MeseCorrente > 7)
						INPS = INPS + Decimal.Round(ImpMensile * im3213 * (MeseCorrente - 7), 2);
				}
			}
			if (SommaIntRegCom != 0)
				AggiungiVoceCorpoAutomatica("A", 57, SommaIntRegCom, null);
			// Interest from all withheld items is totalled into one body item 13 and stored in
			// AFInteressi. It is recalculated from this payslip's instalments only, not cumulated
			// from history.
			if (INPS != 0)
			{
				AggiungiVoceCorpoAutomatica("A", 13, INPS, null);
				CedolinoCorrente.Piede.AFInteressi = INPS;
			}
		}
    }

}
}

namespace CalcoloCedolini.VVModel
{
    using System;
    using CalcoloCedolini.Model;
    using static Libreria.InfoGlobali;
    using Controlli;
    using System.Windows;
    using System.ComponentModel;
    using Libreria;
    public partial class CalcoloCedoliniVVM : INotifyPropertyChanged
    {
       
        /// <summary>
        /// per il calcolo del tfm
        /// </summary>
        private void CalcoloTfm()
        {


            // Flat withholding rate in percent, used both as the stored rate and in the
            // withholding calculation below.
            int AliquotaTfR = 20;
        decimal TfmAzienda = 0;


            // The indemnity is the sum of this year's accrual, the current payslip's accrual and
            // earlier payslips' accruals; null values count as zero.
            TfmAzienda += DipendenteCorrente.Datiannuali.AccantonamentoAzienda ?? 0;
            TfmAzienda += CedolinoCorrente.Piede.AccantonamentoTfrAzienda ?? 0;            
            TfmAzienda += DatoStorico(StoricoCedolini, "AccantonamentoTfrAzienda");
            // With nothing accrued, no prompt is shown and the payslip is left untouched.
            if (TfmAzienda == 0) return;

            if (MessageBox.Show("Effettuo il calcolo del T.F.M.?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.Yes) == MessageBoxResult.No) return;

            AggiungiVoceCorpoAutomatica("T", 13, TfmAzienda);
           
            CedolinoCorrente.Piede.AliquotaTfr = AliquotaTfR;
            // Withholding is 20% rounded to cents: 1234.56 accrued gives 246.91.
            CedolinoCorrente.Piede.RitenuteSaldoTfr = Math.Round(TfmAzienda * AliquotaTfR / 100, 2);

            if (CedolinoCorrente.DatiTfr == null) CedolinoCorrente.DatiTfr = new Cedolinitfr();
            CedolinoCorrente.DatiTfr.TfrErogato = TfmAzienda;
            CedolinoCorrente.DatiTfr.RedditoRiferimento = TfmAzienda;
            CedolinoCorrente.DatiTfr.ImponibileTotale = TfmAzienda;
            CedolinoCorrente.DatiTfr.Imponibile2001 = TfmAzienda;


                // A zero withholding adds no entry, for example when a negative total cancels out.
                if (CedolinoCorrente.Piede.RitenuteSaldoTfr!=0)            
                    AggiungiVoceCorpoAutomatica("T", 5, CedolinoCorrente.Piede.RitenuteSaldoTfr);

            

        }


    }
}

namespace CalcoloCedolini.VVModel
{
    using CalcoloCedolini.Model;
    using Libreria;
    using LibreriaPaghe;
    using System;
    using System.ComponentModel;
    using System.Diagnostics.CodeAnalysis;
    using System.Linq;
    using System.Windows;
    using System.Windows.Controls;
    using Controlli;
    using Main;
    public partial class CalcoloCedoliniVVM : INotifyPropertyChanged
    {
        #region COMPLETAMENTO CEDOLINO

        private void CalcoloTfr()
        {
            var ProporzioneTempoPieno = 100;
            decimal SaldoNettoTfrAzienda = default;
            decimal ContributoFondo = default;
            var MesiAnzianita2000TempoPieno = 0;
            var MesiAnzianita2000TempoParziale = 0;
            decimal WorkMesiAnzianita2000TempoParziale = default;
            var PercentualeTempoParziale2000 = 0;
            var MesiAnzianita2001TempoPieno = 0;
            var MesiAnzianita2001TempoParziale = 0;
            decimal WorkMesiAnzianita2001TempoParziale = default;
            var PercentualeTempoParziale2001 = 0;
            var MeseRivalutazione = 0;
            decimal MesiUtili2000 = default;
            decimal MesiUtili2001 = default;
            decimal Accantonamento2000 = default;
            decimal AccantonamentoAnnoPrecedente = default;
            decimal AnticipiAnnoPrecedente = default;
            decimal AnticipiAnnoCorrente = default;
            decimal FondiAnnoPrecedente = default;
            decimal FondiAnnoCorrente = default;
            decimal RivalutazioneAnnoLorda = default;
            decimal ImpostaSostitutiva = default;
            decimal RivalutazioneAnnoNetta = default;
            decimal RivalutazioneTotaleNetta = default;
            decimal RivalutazioneTesoreria = default;
            decimal ImpostaSostitutivaTesoreria = default;
            decimal AccantonamentoAnnoCorrente = default;
            decimal WorkAccantonamentoAnnoAzienda = default;
            decimal Abbattimento = default;
            decimal ImponibileTotale = default;
            decimal Imponibile2000 = default;
            decimal Imponibile2001 = default;
            decimal RedditoRiferimento = default;
            decimal CoefficienteMese = 12;
            decimal WorkContributoIvsFondo = default;
            decimal DetrazioneStagionali = default;
            decimal DetrazioneTfr = default;
            decimal RitenuteAnticipiPrecedentiNetto = default;
            decimal RitenuteAnticipiAnnoNetto = default;
            decimal ImpostaTfr;

            // The post-2000 accrual for the summary is prior company and fund accruals plus
            // advances, minus the pre-2001 accruals and the revaluations already taxed. The
            // current-year amounts are added later, net of pension contribution.
            var WorkMaturatoConContributi = (DipendenteCorrente.Datiannuali.AccantonamentoAzienda ?? 0) + (DipendenteCorrente.Datiannuali.AccantonamentoFondi ?? 0);
            WorkMaturatoConContributi += DipendenteCorrente.Datiannuali.AnticipiTfr ?? 0;
            WorkMaturatoConContributi += DipendenteCorrente.Datiannuali.AccontiTfr ?? 0;
            WorkMaturatoConContributi -= DipendenteCorrente.RapportoLavoro.AccantonamentoAzienda2000 ?? 0;
            WorkMaturatoConContributi -= DipendenteCorrente.RapportoLavoro.AccantonamentoFondi2000 ?? 0;
            WorkMaturatoConContributi -= DipendenteCorrente.Datiannuali.RivalutazioniNetteAssoggettate ?? 0;

            var WorkContributoIvsTfrAzienda = default(decimal);

            if (DipendenteCorrente.RapportoLavoro.AccantonamentoAzienda2000 != null)
                Accantonamento2000 += (decimal) DipendenteCorrente.RapportoLavoro.AccantonamentoAzienda2000;
            if (DipendenteCorrente.RapportoLavoro.AccantonamentoFondi2000 != null)
                Accantonamento2000 += (decimal) DipendenteCorrente.RapportoLavoro.AccantonamentoFondi2000;
            if (DipendenteCorrente.RapportoLavoro.MesiAnzianita2000TempoPieno != null)
            {
                MesiUtili2000 += (decimal)DipendenteCorrente.RapportoLavoro.MesiAnzianita2000TempoPieno;
                MesiAnzianita2000TempoPieno += (int)DipendenteCorrente.RapportoLavoro.MesiAnzianita2000TempoPieno;
            }
            // Part-time months count in full toward total seniority. Their useful (weighted)
            // months are added separately below.
            if (DipendenteCorrente.RapportoLavoro.MesiAnzianita2000TempoParziale != null)
            {
                MesiAnzianita2000TempoPieno += (int)DipendenteCorrente.RapportoLavoro.MesiAnzianita2000TempoParziale;
                MesiAnzianita2000TempoParziale += (int)DipendenteCorrente.RapportoLavoro.MesiAnzianita2000TempoParziale;
            }
            if (DipendenteCorrente.RapportoLavoro.MesiAnzianita2000TempoParzialeUtili != null)
            {
                MesiUtili2000 += (decimal) DipendenteCorrente.RapportoLavoro.MesiAnzianita2000TempoParzialeUtili;
                WorkMesiAnzianita2000TempoParziale += (decimal) DipendenteCorrente.RapportoLavoro.MesiAnzianita2000TempoParzialeUtili;
            }
            if (DipendenteCorrente.Datiannuali.AccantonamentoAzienda != null)
                AccantonamentoAnnoPrecedente += (decimal) DipendenteCorrente.Datiannuali.AccantonamentoAzienda;
            if (DipendenteCorrente.Datiannuali.AnticipiTfr != null)
                AnticipiAnnoPrecedente += (decimal) DipendenteCorrente.Datiannuali.AnticipiTfr;
            if (DipendenteCorrente.Datiannuali.AccontiTfr != null)
                AnticipiAnnoPrecedente += (decimal) DipendenteCorrente.Datiannuali.AccontiTfr;
            if (DipendenteCorrente.Datiannuali.AccantonamentoFondi != null)
                FondiAnnoPrecedente += (decimal) DipendenteCorrente.Datiannuali.AccantonamentoFondi;
            if (DipendenteCorrente.Datiannuali.RivalutazioniNetteAssoggettate != null)
                RivalutazioneTotaleNetta += (decimal) DipendenteCorrente.Datiannuali.RivalutazioniNetteAssoggettate;
            if (DipendenteCorrente.Datiannuali.RitenuteAnticipiTfr != null)
                RitenuteAnticipiPrecedentiNetto += (decimal) DipendenteCorrente.Datiannuali.RitenuteAnticipiTfr;
            if (DipendenteCorrente.Datiannuali.RitenuteAccontiTfr != null)
                RitenuteAnticipiPrecedentiNetto += (decimal) DipendenteCorrente.Datiannuali.RitenuteAccontiTfr;
            if (DipendenteCorrente.Datiannuali.MesiAnzianita2001TempoPieno != null)
            {
                MesiUtili2001 += (decimal)DipendenteCorrente.Datiannuali.MesiAnzianita2001TempoPieno;
                MesiAnzianita2001TempoPieno += (int)DipendenteCorrente.Datiannuali.MesiAnzianita2001TempoPieno;
            }
            if (DipendenteCorrente.Datiannuali.MesiAnzianita2001TempoParziale != null)
            {
                MesiAnzianita2001TempoPieno += (int)DipendenteCorrente.Datiannuali.MesiAnzianita2001TempoParziale;
                MesiAnzianita2001TempoParziale += (int)DipendenteCorrente.Datiannuali.MesiAnzianita2001TempoParziale;
            }
            if (DipendenteCorrente.Datiannuali.MesiAnzianita2001TempoParzialeUtili != null)
            {
                MesiUtili2001 += (decimal) DipendenteCorrente.Datiannuali.MesiAnzianita2001TempoParzialeUtili;
                WorkMesiAnzianita2001TempoParziale += (decimal) DipendenteCorrente.Datiannuali.MesiAnzianita2001TempoParzialeUtili;
            }
            // 19/01/2011 separazione accantonamenti Inps e Fondi
            if (CedolinoCorrente.Piede.AccantonamentoTfrAzienda != null)
                WorkAccantonamentoAnnoAzienda += (decimal) CedolinoCorrente.Piede.AccantonamentoTfrAzienda;
            if (CedolinoCorrente.Piede.AnticipiTfr != null)
                AnticipiAnnoCorrente += (decimal) CedolinoCorrente.Piede.AnticipiTfr;
            if (CedolinoCorrente.Piede.AccontiTfr != null)
                AnticipiAnnoCorrente += (decimal) CedolinoCorrente.Piede.AccontiTfr;
            if (CedolinoCorrente.Piede.AccantonamentoTfrFondo != null)
                FondiAnnoCorrente += (decimal) CedolinoCorrente.Piede.AccantonamentoTfrFondo;
            if (CedolinoCorrente.Piede.ContributoIvsTfrAzienda != null)
                WorkContributoIvsTfrAzienda += (decimal) CedolinoCorrente.Piede.ContributoIvsTfrAzienda;
            if (CedolinoCorrente.Piede.ContributoIvsTfrFondo != null)
                WorkContributoIvsTfrAzienda += (decimal) CedolinoCorrente.Piede.ContributoIvsTfrFondo;
            if (CedolinoCorrente.Piede.ContributoIvsTfrFondo != null)
                WorkContributoIvsFondo -= (decimal) CedolinoCorrente.Piede.ContributoIvsTfrFondo;
            // A month counts toward seniority only when bridator coefficient is non-zero. The
            // coefficient adds useful months, and a percentage other than 100 also counts it as
            // part-time.
            if (CedolinoCorrente.CoefficienteMeseAnzianita != null && CedolinoCorrente.CoefficienteMeseAnzianita != 0)
            {
                MesiUtili2001 += (decimal)CedolinoCorrente.CoefficienteMeseAnzianita;
                MesiAnzianita2001TempoPieno++;
                if (CedolinoCorrente.PercentualePartTime != ProporzioneTempoPieno)
                {
                    WorkMesiAnzianita2001TempoParziale += (decimal)CedolinoCorrente.CoefficienteMeseAnzianita;
                    MesiAnzianita2001TempoParziale++;
                }
            }

            // Yearly totals are this payslip's amounts plus the same fields taken from the earlier
            // payslips of the year.
            WorkAccantonamentoAnnoAzienda += DatoStorico(StoricoCedolini, "AccantonamentoTfrAzienda");
            AnticipiAnnoCorrente += DatoStorico(StoricoCedolini, "AnticipiTfr");
            AnticipiAnnoCorrente += DatoStorico(StoricoCedolini, "AccontiTfr");
            FondiAnnoCorrente += DatoStorico(StoricoCedolini, "AccantonamentoTfrFondo");

            WorkContributoIvsFondo += FondiAnnoCorrente - DatoStorico(StoricoCedolini, "ContributoIvsTfrFondo");

            AccantonamentoAnnoCorrente = WorkAccantonamentoAnnoAzienda + FondiAnnoCorrente;

            WorkContributoIvsTfrAzienda += DatoStorico(StoricoCedolini, "ContributoIvsTfrAzienda");
            WorkContributoIvsTfrAzienda += DatoStorico(StoricoCedolini, "ContributoIvsTfrFondo");

            RitenuteAnticipiAnnoNetto += DatoStorico(StoricoCedolini, "RitenuteAnticipiTfr");
            RitenuteAnticipiAnnoNetto += DatoStorico(StoricoCedolini, "RitenuteAccontiTfr");

            WorkMaturatoConContributi += WorkAccantonamentoAnnoAzienda + FondiAnnoCorrente - WorkContributoIvsTfrAzienda;

            // Earlier payslips of the year add their seniority months with the same rule used for
            // the current payslip.
            foreach (Cedolini item in StoricoCedolini)
            {
                if (item.CoefficienteMeseAnzianita != null && item.CoefficienteMeseAnzianita != 0)
                {
                    MesiUtili2001 += (decimal)item.CoefficienteMeseAnzianita;
                    MesiAnzianita2001TempoPieno++;
                    if (item.PercentualePartTime != ProporzioneTempoPieno)
                    {
                        WorkMesiAnzianita2001TempoParziale += (decimal)item.CoefficienteMeseAnzianita;
                        MesiAnzianita2001TempoParziale++;
                    }
                }
            }

            if (MesiAnzianita2000TempoPieno + MesiAnzianita2001TempoPieno > 12)
            {
                // Once total seniority passes one year, the factor rescales the balance to a
                // twelve-month equivalent income. For example, 48 months gives 144 / 48 = 3, so
                // the reference income is three times the balance; with 12 months or fewer the
                // factor stays 12.
                CoefficienteMese = 144m / (MesiAnzianita2000TempoPieno + MesiAnzianita2001TempoPieno);
            }

            if (MesiAnzianita2000TempoParziale != 0)
            {
                // The part-time percentage is useful months over counted months. For example, 6
                // months worth 3.0 useful months gives 50.
                PercentualeTempoParziale2000 =
                    (int)decimal.Round((WorkMesiAnzianita2000TempoParziale * 100) / MesiAnzianita2000TempoParziale, 0);
            }

            if (MesiAnzianita2001TempoParziale != 0)
            {
                PercentualeTempoParziale2001 =
                    (int)decimal.Round((WorkMesiAnzianita2001TempoParziale * 100) / MesiAnzianita2001TempoParziale, 0);
            }

            // The company balance counts prior advances as still part of the accrued TFR and takes
            // out pension contributions.
            SaldoNettoTfrAzienda = AccantonamentoAnnoPrecedente + AccantonamentoAnnoCorrente +
                                   AnticipiAnnoPrecedente +
                                   FondiAnnoPrecedente - WorkContributoIvsTfrAzienda;

            ContributoFondo = FondiAnnoPrecedente + FondiAnnoCorrente;
            
            // With no balance and no notice pay or leaving incentive, there is nothing to compute,
            // and the TFR summary is not touched.
            if (SaldoNettoTfrAzienda == 0 && CedolinoCorrente.Piede.ImponibilePreavviso == null
                                          && CedolinoCorrente.Piede.ImponibileIncentivoEsodo == null)
            {
                return;
            }
                      
            // Payout of the balance at 31/12 happens only when TFR is paid and that balance
            // exists. The revaluation depends on it too.
            if ((CedolinoCorrente.swErogazioneTfr ?? false) && AccantonamentoAnnoPrecedente != 0)
            {
                AggiungiVoceCorpoAutomatica("T", 1, AccantonamentoAnnoPrecedente, null);
                // A balance at 31/12 for someone hired this year is inconsistent, so the user is
                // warned, but the calculation goes on.
                if (DipendenteCorrente.DataAssunzione.Year == AnnoCorrente)
                {
                    MessageBox.Show("ATTENZIONE! Dipendente " + DipendenteCorrente.Anagrafica.RagionprineVane + "("
                                    + DipendenteCorrente.RapportoLavoro.ProgressivoAssunzione +
                                    ") Presenza di acc. al 31/12 per assunzione in corso d'anno!",
                        InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                }
                // Revaluation runs only when the termination falls in the current year.
                if (DipendenteCorrente.RapportoLavoro.DataLicenziamento != null 
                    && ((DateTime)DipendenteCorrente.RapportoLavoro.DataLicenziamento).Year == AnnoCorrente)
                {
                    MeseRivalutazione = ((DateTime)DipendenteCorrente.RapportoLavoro.DataLicenziamento).Month;
                    // A termination before the 15th of the month does not count that month for
                    // revaluation. For example, leaving on 10 March revalues through February
                    // (month 2), while leaving on 20 March revalues through March.
                    if (((DateTime)DipendenteCorrente.RapportoLavoro.DataLicenziamento).Day < 15)
                    {
                        MeseRivalutazione -= 1;
                    }
                    if (MeseRivalutazione != 0)
                    {
                        var coeff = DatiVigenti.CoefficientiRivalutazione[MeseRivalutazione];
                        // When the coefficient for the month is not above 1, the previous month's
                        // coefficient is tried instead, but only from February on, so the index
                        // never drops below 1.
                        if (coeff <= 1 && MeseRivalutazione > 1)
                            coeff = DatiVigenti.CoefficientiRivalutazione[MeseRivalutazione - 1];
                        if (coeff > 1)
                        {
                            // From June 2021 onward the gross revaluation comes from
                            // CalcoloRivalutazione. Before that it is the company accrual at 31/12
                            // times (coeff - 1), rounded to cents. For example, 10,000.00 with
                            // coeff 1.015 gives 150.00.
                            if (AnnoCorrente > 2021 || (AnnoCorrente == 2021 && MeseCorrente >= 6))
                                RivalutazioneAnnoLorda = CalcoloRivalutazione(coeff);
                            else
                            {
                                RivalutazioneAnnoLorda = System.Math.Round(DipendenteCorrente.Datiannuali.AccantonamentoAzienda!.Value * (coeff - 1), 2);
                            }

                            AggiungiVoceCorpoAutomatica("T", 2, RivalutazioneAnnoLorda);

                            // The substitute tax rate is 17% from 2015 and 11% before. For
                            // example, a gross revaluation of 150.00 gives 25.50 of tax and 124.50
                            // net.
                            var PercentualeIS = 17m;
                            if (AnnoCorrente < 2015)
                                PercentualeIS = 11;

                            if (AttivitaCorrente.TipoPaghe != "D" || AttivitaCorrente.TipoPaghe != "F")
                            {
                                ImpostaSostitutiva = RivalutazioneAnnoLorda * PercentualeIS / 100;
                                ImpostaSostitutiva = System.Math.Round(ImpostaSostitutiva, 2);
                                RivalutazioneAnnoNetta = RivalutazioneAnnoLorda - ImpostaSostitutiva;
                                AggiungiVoceCorpoAutomatica("T", 7, ImpostaSostitutiva);
                                RivalutazioneTotaleNetta += RivalutazioneAnnoNetta;
                                // The net revaluation raises both the running total of
                                // revaluations already taxed and the company's net balance. The
                                // rate base below adds it and then subtracts the running total, so
                                // the order of these two additions matters.
                                SaldoNettoTfrAzienda += RivalutazioneAnnoNetta;
                            }

                            // DIPENDENTE CON VERSAMENTO TFR IN TESORERIA
                            if (DipendenteCorrente.Datiannuali.AccantonamentoTesoreria != null)
                            {
                                // The treasury-fund share uses the same June 2021 switch and the
                                // same substitute tax rate as the company share. Bridator net amount is
                                // only stored on the payslip footer and does not enter
                                // SaldoNettoTfrAzienda.
                                if (AnnoCorrente > 2021 || (AnnoCorrente == 2021 && MeseCorrente >= 6))
                                {
                                    RivalutazioneTesoreria = CalcoloRivalutazioneFT(coeff);
                                }
                                else
                                {
                                    RivalutazioneTesoreria = System.Math.Round(DipendenteCorrente.Datiannuali.AccantonamentoTesoreria.Value * (coeff - 1), 2);
                                }

                                ImpostaSostitutivaTesoreria = RivalutazioneTesoreria * PercentualeIS / 100;
                                ImpostaSostitutivaTesoreria = System.Math.Round(ImpostaSostitutivaTesoreria, 2);
                                RivalutazioneTesoreria -= ImpostaSostitutivaTesoreria;
                            }
                        }
                        else
                        {
                            MessageBox.Show("Manca coefficiente di rivalutazione del TFR", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK);
                        }
                    }
                }
            }

            if (CedolinoCorrente.swErogazioneTfr != null && (bool)CedolinoCorrente.swErogazioneTfr)
            {
                if (AccantonamentoAnnoCorrente != 0)
                {
                    AggiungiVoceCorpoAutomatica("T", 3, AccantonamentoAnnoCorrente);
                }
            }

            // For payroll types D and F, only the current-year advances line is added. The
            // contribution lines, tax and summary below are skipped for them.
            if (AttivitaCorrente.TipoPaghe == "D" || AttivitaCorrente.TipoPaghe == "F")
            {
                if (CedolinoCorrente.swErogazioneTfr != null && (bool)CedolinoCorrente.swErogazioneTfr)
                {
                    if (AnticipiAnnoCorrente != 0)
                    {
                        AggiungiVoceCorpoAutomatica("T", 6, AnticipiAnnoCorrente);
                    }
                }
            }
            else // non devono essere calcolate siff dal consulente
            {
                if (CedolinoCorrente.swErogazioneTfr != null && (bool)CedolinoCorrente.swErogazioneTfr)
                {
                    if (WorkContributoIvsTfrAzienda != 0)
                    {
                        AggiungiVoceCorpoAutomatica("T", 4, WorkContributoIvsTfrAzienda);
                    }
                }

                if (CedolinoCorrente.swErogazioneTfr != null && (bool)CedolinoCorrente.swErogazioneTfr)
                {
                    if (WorkContributoIvsFondo != 0)
                    {
                        AggiungiVoceCorpoAutomatica("T", 8, WorkContributoIvsFondo);
                    }
                }

                ImpostaTfr = 0;
                // LAVORATORI CHE NON VERSANO IN TESORERIA
                var SaldoAliquota = AccantonamentoAnnoPrecedente + AnticipiAnnoPrecedente + FondiAnnoPrecedente +
                                    RivalutazioneAnnoNetta + AccantonamentoAnnoCorrente -
                                    WorkContributoIvsTfrAzienda - RivalutazioneTotaleNetta;

                if (SaldoAliquota != 0)
                {
                    // The reference income is the balance scaled by CoefficienteMese. For example,
                    // a balance of 6,000.00 over 48 months gives 6,000.00 * 3 = 18,000.00.
                    // Ordinary tax on this income fixes the average rate used on the taxable
                    // amounts.
                    RedditoRiferimento = System.Math.Round(SaldoAliquota * CoefficienteMese, 2);

                    // 10/01/2012 deciso di mettere tasse di una ipotetica richiesta
                    var AnnoFiscale = AnnoCorrente;
                    if (DipendenteCorrente.RapportoLavoro.DataLicenziamento != null)
                        AnnoFiscale = ((DateTime)DipendenteCorrente.RapportoLavoro.DataLicenziamento).Year;
                    ImpostaTfr = CalcoloImposte.ImpostaOrdinaria(AnnoFiscale, TipoCalcolo.TFR, RedditoRiferimento);

                    // The rate is a percentage rounded to two decimals. For example, tax of
                    // 4,140.00 on 18,000.00 gives 23.00. Here RedditoRiferimento is non-zero
                    // because SaldoAliquota is non-zero and the factor is positive.
                    CedolinoCorrente.Piede.AliquotaTfr =
                        decimal.Round(ImpostaTfr * 100 / RedditoRiferimento, 2);
                }

                CedolinoCorrente.Piede.RivalutazioneTesoreria = RivalutazioneTesoreria;
                CedolinoCorrente.Piede.ImpostaSostitutivaTesoreria = ImpostaSostitutivaTesoreria;

                // The treasury-fund base subtracts the current-year advances rather than the
                // prior-year ones.
                decimal? SaldoAliquotaTesoreria = AccantonamentoAnnoPrecedente - AnticipiAnnoCorrente +
                                                  RivalutazioneAnnoNetta + AccantonamentoAnnoCorrente -
                                                  WorkContributoIvsTfrAzienda;
                if (CedolinoCorrente.swErogazioneTfr ?? false)
                {
                    // Withholding is computed only when TFR is paid out and a rate exists.
                    // Otherwise SaldoTfr and RitenuteSaldoTfr keep their previous values.
                    if (!Libreria.FunzioniNumeriche.IsNullOrZero(CedolinoCorrente.Piede.AliquotaTfr))
                    {
                        CalcoloTfrTesoreria("S", SaldoAliquotaTesoreria);

                        if (MesiUtili2000 != 0)
                        {
                            // The reduction on pre-2001 accruals is the yearly reduction amount
                            // pro rated by useful months and capped at the pre-2001 accrual, so
                            // Imponibile2000 is never negative. For example, a yearly amount of
                            // 309.87 over 24 months gives 619.74.
                            Abbattimento = System.Math.Round(DatiVigenti.AbbattimentoTfr * MesiUtili2000 / 12,
                                2);
                            if (Abbattimento > Accantonamento2000)
                                Abbattimento = Accantonamento2000;
                        }

                        Imponibile2000 = Accantonamento2000 - Abbattimento;

                        // The post-2000 taxable amount is everything accrued, minus revaluations
                        // already taxed with substitute tax, pension contributions, the
                        // pension-fund net share and the pre-2001 part, which is taxed separately
                        // above.
                        Imponibile2001 = AccantonamentoAnnoPrecedente + AnticipiAnnoPrecedente + RivalutazioneAnnoNetta
                                         + AccantonamentoAnnoCorrente - WorkContributoIvsTfrAzienda
                                         - RivalutazioneTotaleNetta - WorkContributoIvsFondo
                                         - Accantonamento2000;

                        // When the treasury fund pays directly, the share it recovers is taxed
                        // there and is removed from this taxable amount.
                        if ((CedolinoCorrente.swPagamentoTesoreriaInps ?? false) &&
                            !(Libreria.FunzioniNumeriche.IsNullOrZero(CedolinoCorrente.Piede.QuotaRecuperataTesoreria)))
                            Imponibile2001 -= (decimal)CedolinoCorrente.Piede.QuotaRecuperataTesoreria;

                        ImponibileTotale = Imponibile2000 + Imponibile2001;

                        var BaseImposta2000 = System.Math.Round(Imponibile2000 * (decimal)CedolinoCorrente.Piede.AliquotaTfr / 100, 2);
                        var BaseImposta2001 = System.Math.Round(Imponibile2001 * (decimal)CedolinoCorrente.Piede.AliquotaTfr / 100, 2);
                        bool Stagionalita = false;

                        // A set expected end date, other than DateTime.MinValue, marks the
                        // contract as seasonal.
                        if (DipendenteCorrente.RapportoLavoro.DataTerminePrevista != null &&
                            DipendenteCorrente.RapportoLavoro.DataTerminePrevista != DateTime.MinValue)
                            Stagionalita = true;

                        // The seasonal deduction applies only to seasonal contracts with at most
                        // 24 months of post-2000 seniority. It is pro rated on useful months and
                        // capped at the post-2000 tax, so that tax never goes below zero.
                        if (Stagionalita && MesiUtili2001 != 0 && MesiAnzianita2001TempoPieno <= 24)
                            DetrazioneStagionali = System.Math.Round(DatiVigenti.DetrazioneTfrStagionali
                                                           * MesiUtili2001 / 12, 2);

                        if (DetrazioneStagionali > BaseImposta2001)
                            DetrazioneStagionali = BaseImposta2001;

                        ImpostaTfr = BaseImposta2000 + BaseImposta2001 - DetrazioneStagionali;

                        // The annual deduction is granted only once per fiscal year. If the fiscal
                        // history already holds a deduction, DetrazioneTfr stays zero on this
                        // payslip.
                        var DetrazioneAnnuale = DatoStorico(StoricoCedoliniFiscale, "DetrazioneTfr");

                        if (DetrazioneAnnuale == 0)
                            DetrazioneTfr = CalcoloImposte.DetrazioneTfr(DatiVigenti.DetrazioneTfrAnnuale, RedditoRiferimento,
                                ImpostaTfr);

                        if ( DipendenteCorrente.RapportoLavoro.swEsclusioneDetrazioneTfr??false)
                            DetrazioneTfr = 0;

                        // Withholdings already applied to advances, from previous years and from
                        // this year, are subtracted so that only the remaining tax is withheld.
                        // The result can be negative.
                        ImpostaTfr -= DetrazioneTfr;
                        ImpostaTfr -= RitenuteAnticipiPrecedentiNetto;
                        ImpostaTfr -= RitenuteAnticipiAnnoNetto;

                        CedolinoCorrente.Piede.SaldoTfr = ImponibileTotale;
                        CedolinoCorrente.Piede.RitenuteSaldoTfr = ImpostaTfr;
                        if (CedolinoCorrente.Piede.RitenuteSaldoTfr !=0)
                            AggiungiVoceCorpoAutomatica("T", 5, CedolinoCorrente.Piede.RitenuteSaldoTfr);
                    }
                }

                if (CedolinoCorrente.swErogazioneTfr ?? false)
                {
                    if (AnticipiAnnoCorrente != 0)
                    {
                        AggiungiVoceCorpoAutomatica("T", 6, AnticipiAnnoCorrente);
                    }
                }

                // The solidarity-fund recovery is what was set aside this year minus what was
                // already recovered, plus this payslip's set-aside amount and the set-aside amount
                // at 31/12.
                var RecuperoFondo = DatoStorico(StoricoCedolini,"AccantonamentoTfrSolidarieta");

                RecuperoFondo -= DatoStorico(StoricoCedolini,"RecuperoTfrSolidarieta");

                // 24/05/2010 si potrebbero mettere valori sbagliati nel codice
                if (CedolinoCorrente.Piede.AccantonamentoTfrSolidarieta != null)
                    RecuperoFondo += (decimal)CedolinoCorrente.Piede.AccantonamentoTfrSolidarieta;

                if (!Libreria.FunzioniNumeriche.IsNullOrZero(DipendenteCorrente.Datiannuali.AccantonamentoSolidarieta))
                {
                    // The set-aside amount at 31/12 is revalued with the same monthly coefficient
                    // only when that coefficient is above 1. MeseRivalutazione is 0 unless a
                    // revaluation month was worked out above.
                    if (DatiVigenti.CoefficientiRivalutazione[MeseRivalutazione] > 1)
                        RecuperoFondo += System.Math.Round((decimal)DipendenteCorrente.Datiannuali.AccantonamentoSolidarieta *
                                                DatiVigenti.CoefficientiRivalutazione[MeseRivalutazione], 2);
                    else
                        RecuperoFondo += (decimal)DipendenteCorrente.Datiannuali.AccantonamentoSolidarieta;
                }

                if (RecuperoFondo != 0)
                    CedolinoCorrente.Piede.RecuperoTfrSolidarieta = RecuperoFondo;
                 
                // The summary record is created on first use and then overwritten field by field
                // on each run.
                if (CedolinoCorrente.DatiTfr == null)
                    CedolinoCorrente.DatiTfr = new Cedolinitfr();

                if (CedolinoCorrente.swErogazioneTfr != null && (bool)CedolinoCorrente.swErogazioneTfr)
                {
                    // The paid-out TFR excludes the pension-fund shares, both prior-year and
                    // current, since those go to the fund and not to the employee.
                    CedolinoCorrente.DatiTfr.TfrErogato = SaldoNettoTfrAzienda - FondiAnnoPrecedente - WorkContributoIvsFondo;
                    CedolinoCorrente.DatiTfr.AccantonamentoAnnoPrecedente = AccantonamentoAnnoPrecedente;
                }

                if (CedolinoCorrente.Piede.ImponibilePreavviso != null)
                    CedolinoCorrente.DatiTfr.AltreIndennita = CedolinoCorrente.Piede.ImponibilePreavviso;
                if (CedolinoCorrente.Piede.ImponibileIncentivoEsodo != null)
                    CedolinoCorrente.DatiTfr.IncentivoEsodo = CedolinoCorrente.Piede.ImponibileIncentivoEsodo;

                CedolinoCorrente.DatiTfr.Maturato2001 = WorkMaturatoConContributi;
                CedolinoCorrente.DatiTfr.MesiTotali = MesiAnzianita2000TempoPieno + MesiAnzianita2001TempoPieno;
                CedolinoCorrente.DatiTfr.Mesi2000Totali = MesiAnzianita2000TempoPieno;
                CedolinoCorrente.DatiTfr.Mesi2000TempoParziale = MesiAnzianita2000TempoParziale;
                CedolinoCorrente.DatiTfr.Mesi2001TempoParziale = MesiAnzianita2001TempoParziale;
                CedolinoCorrente.DatiTfr.Percentuale2000TempoParziale = PercentualeTempoParziale2000;
                CedolinoCorrente.DatiTfr.Percentuale2001TempoParziale = PercentualeTempoParziale2001;
                CedolinoCorrente.DatiTfr.Mesi2001Totali = MesiAnzianita2001TempoPieno;
                CedolinoCorrente.DatiTfr.Accantonamento2000 = Accantonamento2000;
                CedolinoCorrente.DatiTfr.AccantonamentoAnnoPrecedente = AccantonamentoAnnoPrecedente;
                CedolinoCorrente.DatiTfr.AnticipiAnnoPrecedente = AnticipiAnnoPrecedente;
                CedolinoCorrente.DatiTfr.AnticipiAnnoCorrente = AnticipiAnnoCorrente;
                CedolinoCorrente.DatiTfr.FondiAnnoPrecedente = FondiAnnoPrecedente;
                CedolinoCorrente.DatiTfr.FondiAnnoCorrente = FondiAnnoCorrente;
                CedolinoCorrente.DatiTfr.RivalutazioneAnnoLorda = RivalutazioneAnnoLorda;
                CedolinoCorrente.DatiTfr.ImpostaSostitutiva = ImpostaSostitutiva;
                CedolinoCorrente.DatiTfr.RivalutazioneAnnoNetta = RivalutazioneAnnoNetta;
                CedolinoCorrente.DatiTfr.RivalutazioneTotaleNetta = RivalutazioneTotaleNetta;
                CedolinoCorrente.DatiTfr.AccantonamentoAnnoCorrente = AccantonamentoAnnoCorrente;
                CedolinoCorrente.DatiTfr.AccantonamentoAnnoAzienda = WorkAccantonamentoAnnoAzienda;
                CedolinoCorrente.DatiTfr.Abbattimento = Abbattimento;
                CedolinoCorrente.DatiTfr.ImponibileTotale = ImponibileTotale;
                CedolinoCorrente.DatiTfr.Imponibile2000 = Imponibile2000;
                CedolinoCorrente.DatiTfr.Imponibile2001 = Imponibile2001;
                CedolinoCorrente.DatiTfr.RedditoRiferimento = RedditoRiferimento;
                CedolinoCorrente.DatiTfr.ContributoIvsFondo = WorkContributoIvsTfrAzienda;
                CedolinoCorrente.DatiTfr.AccantonamentoNettoFondo = WorkContributoIvsFondo;
                CedolinoCorrente.DatiTfr.DetrazioneStagionali = DetrazioneStagionali;
                CedolinoCorrente.DatiTfr.Detrazione = DetrazioneTfr;
                CedolinoCorrente.DatiTfr.RitenuteAnticipiAnnoPrecedente = RitenuteAnticipiPrecedentiNetto;
                CedolinoCorrente.DatiTfr.RitenuteAnticipiAnnoCorrente = RitenuteAnticipiAnnoNetto;

                // Instalment shares are built only when at least one instalment plan has a
                // non-zero TFR percentage. CaricaProspettoTFR must run first, because each share
                // is a percentage of bridator net TFR.
                if (DipendenteCorrente.ListaRatei.FirstOrDefault(x=>x.PercentualeTFR != null && x.PercentualeTFR!=0) != null)
                {
                    CaricaProspettoTFR();
                    var TfrNettoAzienda = ProspettoTFRCorrente.TfrNetto.ToDecimal();
                    foreach (var ratei in DipendenteCorrente.ListaRatei.Where(x => x.PercentualeTFR != null && x.PercentualeTFR != 0))
                    {
                        // The instalment row with Id 0 is the one not yet saved for this payslip.
                        // It is created once and then accumulated, so repeated runs add to the
                        // same row.
                        var cedoliniRatei = ratei.Rate.FirstOrDefault(x => x.Id == 0);
                        if (cedoliniRatei == null)
                        {
                            cedoliniRatei = new Cedoliniratei();
                            cedoliniRatei.IdRapportiLavoroRatei = ratei.Id;
                            cedoliniRatei.ImportoRata = 0;
                            ratei.Rate.Add(cedoliniRatei);
                        }

                        // Each share is the net company TFR times the plan percentage, rounded to
                        // cents. For example, 5,000.00 at 30% gives 1,500.00.
                        var percentualeRata = TfrNettoAzienda * (decimal) ratei.PercentualeTFR! / 100;
                        percentualeRata = percentualeRata.Arrotonda(2);
                        cedoliniRatei.ImportoRata += percentualeRata;

                        // If the payslip already has a line for this instalment plan, the share is
                        // added to bridator base and bridator product instead of creating a duplicate line.
                        var vocecorpoRateo = CedolinoCorrente.Vocicorpo.FirstOrDefault(x =>
                            x.IdRateo == ratei.Id);
                        if (vocecorpoRateo != null)
                        {
                            vocecorpoRateo.DatoBase += percentualeRata;
                            vocecorpoRateo.Prodotto += percentualeRata;
                        }
                        else
                        {
                            AggiungiVoceCorpoAutomaticaRateo("S", 787, percentualeRata, 0, ratei.Id);
                        }
                    }
                }
            }
        }


        #endregion
    }
}

namespace CalcoloCedolini.VVModel
{
    using System;
    using System.ComponentModel;
    using System.Linq;
    using CalcoloCedolini.DataAccess;
    using CalcoloCedolini.Model;
    using LibreriaPaghe;
    using LibreriaPaghe.CalcolaMinimi.Model;
    using Main;
    using Libreria;
    public partial class CalcoloCedoliniVVM : INotifyPropertyChanged
    {
        private decimal CalcoloRivalutazione(decimal kriv)
        {
            var produzione = Math.Round(DipendenteCorrente.Datiannuali.AccantonamentoAzienda.Value * (kriv - 1), 2);
            var anticipo = DatoStorico(StoricoCedolini, "AnticipiTfr");
            if (anticipo != 0)
            {
                // When any advance exists, the flat revaluation above is discarded and rebuilt
                // month by month: each advanced amount is revalued with bridator own month's
                // coefficient, and only what is left at the end gets kriv.
                produzione = 0;
                // calcolo per mese il progressivo
                var imponibile = DipendenteCorrente.Datiannuali.AccantonamentoAzienda.Value;
                // Only months before MeseCorrente are walked; the current month's advance is not
                // taken out of the base here.
                for (var mese = 1; mese < MeseCorrente; mese++)
                {
                    var rimo = Libreria.FunzioniNumeriche.ToDecimal(StoricoCedolini
                        .Where(x => x.MeseCompetenza == AnnoCorrente * 100 + mese).Sum(z => z.Piede.AnticipiTfr));
                    // An advance is capped at the base still left, so the base never goes negative
                    // and later months revalue only what remains.
                    if (rimo > imponibile) rimo = imponibile;
                    if (rimo != 0)
                    {
                        var coeff = DatiVigenti.CoefficientiRivalutazione[mese];
                        // A coefficient of 1 or less for the month falls back to 1 + 0.00125 per
                        // month, e.g. month 4 gives 1.005, so 1000 advanced then earns 5.00.
                        if (coeff <= 1)
                            coeff = 0.00125m * mese + 1;
                        produzione += Math.Round(rimo * (coeff - 1), 2);
                        imponibile -= rimo;
                    }
                }

                // The part never advanced is revalued with the full-period coefficient, e.g. base
                // 1000, 300 advanced, kriv 1.02 gives the monthly share plus 700 × 0.02 = 14.00.
                if (imponibile > 0)
                    produzione += Math.Round(imponibile * (kriv - 1), 2);
            }

            return produzione;
        }
        private decimal CalcoloRivalutazioneFT(decimal kriv)
        {
            var produzione = Math.Round(DipendenteCorrente.Datiannuali.AccantonamentoTesoreria.Value * (kriv - 1), 2);
            var anticipo = DatoStorico(StoricoCedolini, "AnticipiTfr");
            if (anticipo != 0)
            {
                produzione = 0;
                // calcolo per mese il progressivo
                var imponibile = DipendenteCorrente.Datiannuali.AccantonamentoTesoreria.Value;
                for (var mese = 1; mese < MeseCorrente; mese++)
                {
                    var rimo = Libreria.FunzioniNumeriche.ToDecimal(StoricoCedolini
                        .Where(x => x.MeseCompetenza == AnnoCorrente * 100 + mese && x.Piede.AnticipiTfr != null && x.Piede.AnticipiTfr != 0).Sum(z => z.Piede.QuotaRecuperataTesoreria));
                    if (rimo > imponibile) rimo = imponibile;
                    if (rimo != 0)
                    {
                        var coeff = DatiVigenti.CoefficientiRivalutazione[mese];
                        if (coeff <= 1)
                            coeff = 0.00125m * mese + 1;
                        produzione += Math.Round(rimo * (coeff - 1), 2);
                        imponibile -= rimo;
                    }
                }

                if (imponibile > 0)
                    produzione += Math.Round(imponibile * (kriv - 1), 2);
            }

            return produzione;
        }
        /// <summary>
        /// calcolo immediato
        /// </summary>
        private void CalcoloTfrTesoreria(string tipo, decimal? valorepassato)
        {
            CalcoloTfrTesoreria(tipo, valorepassato, 0);
        }

        private void CalcoloTfrTesoreria(string tipo, decimal? valorepassato, decimal residuoazienda)
        {
            // Any non-empty TipoPaghe makes the whole treasury calculation a no-op.
            if (!(string.IsNullOrEmpty(AttivitaCorrente.TipoPaghe)))
                return; // non versiamo in tesoreria gli org.Int.
            // A pay slip flagged for INPS treasury payment bypasses every other exit condition,
            // including a null or zero passed value.
            if (((!(DipendenteCorrente.EntePrevidenziale.swTfrTesoreria ?? false))
                || (DipendenteCorrente.RapportoLavoro.swEsenzioneTesoreria ?? false)
                || (valorepassato == null || valorepassato == 0m))
                && (!(CedolinoCorrente.swPagamentoTesoreriaInps ?? false))
            ) return;

            // altri dati devono arrivare passati giacchè qui li calcoliamo durante paghe, ma nel corso del calcolo non
            //  sono definitivi
            var accantonamentoprecedente = DipendenteCorrente.Datiannuali.AccantonamentoTesoreria ?? 0m;
            var produzione = DatoStorico(StoricoCedolini, "AccantonamentoTfrTesoreria");
            if (CedolinoCorrente.Piede.AccantonamentoTfrTesoreria != null) produzione += CedolinoCorrente.Piede.AccantonamentoTfrTesoreria.Value;
            if (CedolinoCorrente.Piede.RivalutazioneTesoreria != null) produzione += CedolinoCorrente.Piede.RivalutazioneTesoreria.Value;
            produzione += DatoStorico(StoricoCedolini, "ArretratiTesoreria");
            if (CedolinoCorrente.Piede.ArretratiTesoreria != null) produzione += CedolinoCorrente.Piede.ArretratiTesoreria.Value;
            var recuperi = DatoStorico(StoricoCedolini, "RecuperoTesoreria");
            if (CedolinoCorrente.Piede.RecuperoTesoreria != null) recuperi += CedolinoCorrente.Piede.RecuperoTesoreria.Value;
            var recuperitesoplus = DatoStorico(StoricoCedolini, "QuotaRecuperataTesoreria");
            // Balance held in the treasury: the opening amount plus this year's accruals,
            // revaluation and arrears, less recoveries already booked.
            accantonamentoprecedente = accantonamentoprecedente + (produzione) - recuperi - recuperitesoplus;
            // From here residuoazienda means the company's own share after taking out the treasury
            // balance; the two-argument overload passes 0, so it starts negative.
            residuoazienda -= accantonamentoprecedente;
            if (accantonamentoprecedente > 0)
            {
                var netto = valorepassato.Value;
                // The recovery is never more than the treasury balance.
                if (netto > accantonamentoprecedente)
                    netto = accantonamentoprecedente;
                if (tipo == "A")
                {
                    // For type "A", only the part of the passed value above the company's own
                    // share is taken from the treasury, capped at the treasury balance; if the
                    // company share is zero or negative, the whole capped amount is.
                    if (residuoazienda > 0)
                    {
                        if (valorepassato > residuoazienda)
                        {
                            var diff = Libreria.FunzioniNumeriche.ToDecimal(valorepassato) - residuoazienda;
                            if (diff > accantonamentoprecedente)
                                diff = accantonamentoprecedente;
                            CedolinoCorrente.Piede.QuotaRecuperataTesoreria = diff;
                        }
                    }
                    else
                        CedolinoCorrente.Piede.QuotaRecuperataTesoreria = netto;
                }
                else
                {
                    // When the balance exceeds the passed value, the surplus is taken out of this
                    // slip's accrual if the accrual can absorb it; otherwise the full balance is
                    // recovered.
                    if (accantonamentoprecedente > valorepassato)
                    {
                        var diff = accantonamentoprecedente - valorepassato.Value;
                        if (CedolinoCorrente.Piede.AccantonamentoTfrTesoreria > diff)
                            CedolinoCorrente.Piede.AccantonamentoTfrTesoreria -= diff;
                        else
                            netto = accantonamentoprecedente;
                    }
                    CedolinoCorrente.Piede.QuotaRecuperataTesoreria = netto;
                }

                // For slips paid by INPS, a recovery that is still empty falls back to the whole
                // opening treasury balance.
                if ((CedolinoCorrente.swPagamentoTesoreriaInps ?? false) && Libreria.FunzioniNumeriche.IsNullOrZero(CedolinoCorrente.Piede.QuotaRecuperataTesoreria) && !Libreria.FunzioniNumeriche.IsNullOrZero(DipendenteCorrente.Datiannuali.AccantonamentoTesoreria))
                {
                    netto = DipendenteCorrente.Datiannuali.AccantonamentoTesoreria.Value;
                    CedolinoCorrente.Piede.QuotaRecuperataTesoreria = netto;
                }

                // la versione liquidata dall'inps non prevede incrementi automatici
                if ((CedolinoCorrente.swPagamentoTesoreriaInps ?? false) && netto != 0)
                    AggiungiVoceCorpoAutomatica("T", 9, netto, null);
            }
        }
        private void CalcoloSindacato(AppoggioImponibili appoggio)
        {
            // Cleared first, so a slip excluded from union deductions never keeps a value from an
            // earlier run.
            CedolinoCorrente.Piede.RitenuteSindacali = null;
            if (CedolinoCorrente.swEsclusioneTrattenuteSindacali ?? false) return;
            // From here until the percentage step, RitenuteSindacali holds the profile rate or
            // fixed amount, not yet the deduction. It stays null for slip types other than "O",
            // and for "A" unless forced, and then no deduction is made for any calculation type.
            if (CedolinitipiCorrente.Tipo == "O" || (CedolinitipiCorrente.Tipo == "A" && (DipendenteCorrente.RapportoLavoro.ProfiloSindacato.swForzaMensilitaAggiuntive ?? false)))
                CedolinoCorrente.Piede.RitenuteSindacali = DipendenteCorrente.RapportoLavoro.ProfiloSindacato.Valore;
            if (DipendenteCorrente.RapportoLavoro.ProfiloSindacato.TipoCalcolo != 0)
            {
                decimal imponibilesindacato = 0;
                switch (DipendenteCorrente.RapportoLavoro.ProfiloSindacato.TipoCalcolo)
                {
                    case 1: imponibilesindacato = CedolinoCorrente.Piede.Netto.Value; break; // netto
                    case 2: imponibilesindacato = appoggio.competenzelorde; break; // competenze lorde
                    case 3: imponibilesindacato = CedolinoCorrente.Piede.ImponibilprineVane.Value; break; // imponibile sociale
                    case 4: imponibilesindacato = CedolinoCorrente.Piede.ImponibileFiscale.Value; break; // imponibile fiscale
                    case 5: imponibilesindacato = appoggio.imponibilisociali[7, 1]; break; // solo mensilita aggiuntiva
                    case 6: imponibilesindacato = DipendenteCorrente.Buffer[35]; break; // quota mese x
                    case 7: // solo con mat.ore e retributive
                        imponibilesindacato = Math.Round((DipendenteCorrente.Minimi.Valori[0]
                                                          + DipendenteCorrente.Minimi.Valori[1])
                                                         * DipendenteCorrente.Buffer[98] / 100, 2);
                        // Scales the rounded base by Buffer[42] over a divisor of 26; the result
                        // is not rounded again, so it carries full decimal precision into the
                        // percentage below.
                        imponibilesindacato = imponibilesindacato / 26 * DipendenteCorrente.Buffer[42];
                        if (CedolinitipiCorrente.Tipo != "O") imponibilesindacato = 0;
                        break; // costruzione
                    case 8: // solo con mter.ore e retributive
                        imponibilesindacato = Math.Round((DipendenteCorrente.Minimi.Valori[0]
                                                          + DipendenteCorrente.Minimi.Valori[1])
                                                         * DipendenteCorrente.Buffer[98] / 100, 2);
                        if (!(CedolinitipiCorrente.Tipo == "O" || (CedolinitipiCorrente.Tipo == "A" && (DipendenteCorrente.RapportoLavoro.ProfiloSindacato.swForzaMensilitaAggiuntive ?? false)))) imponibilesindacato = 0;
                        break; // costruzione
                    case 9: // solo con mter.ore
                        imponibilesindacato = Math.Round(DipendenteCorrente.Minimi.Valori[0]
                                                         * DipendenteCorrente.Buffer[98] / 100, 2);
                        if (!(CedolinitipiCorrente.Tipo == "O" || (CedolinitipiCorrente.Tipo == "A" && (DipendenteCorrente.RapportoLavoro.ProfiloSindacato.swForzaMensilitaAggiuntive ?? false)))) imponibilesindacato = 0;
                        break; // costruzione
                    // Type 10 multiplies the profile value by the hours in Buffer[37], and the
                    // percentage step below is skipped for it.
                    case 10: CedolinoCorrente.Piede.RitenuteSindacali *= DipendenteCorrente.Buffer[37]; break; // valore fisso per n.ore
                    case 11: // elementi retributivi selezionati
                        foreach (var provavar in DipendenteCorrente.Minimi.ElementiRetributivi)
                        {

                            if (provavar.swAssoggettamentoSindacato ?? false)
                            {
                                // Indices 1–10 map to Valori[index − 1], and higher indices map to
                                // Valori[index − 3], so indices 11 and 12 are not valid.
                                if (provavar.IndiceCalcolo <= 10)
                                    imponibilesindacato += DipendenteCorrente.Minimi.Valori[provavar.IndiceCalcolo - 1];
                                else
                                    imponibilesindacato += DipendenteCorrente.Minimi.Valori[provavar.IndiceCalcolo - 3];
                            }
                        }

                        break;
                    // costruzioni cig
                    case 12: // solo con mat.ore e retributive+scatti contratto
                        // If no contract step element is configured, or the employee lacks it,
                        // steps count as zero.
                        decimal? scatti = 0;
                        if (!Libreria.FunzioniNumeriche.IsNullOrZero(provider.DGpaghe.ElementoScatti))
                        {
                            var elu = DipendenteCorrente.Minimi.ElementiRetributivi.FirstOrDefault(z => z.Id == provider.DGpaghe.ElementoScatti);
                            if (elu != null)
                                scatti = elu.Valore;
                        }

                        imponibilesindacato = Math.Round((DipendenteCorrente.Minimi.Valori[0]
                                                          + DipendenteCorrente.Minimi.Valori[1]
                                                          + scatti.Value)
                                                         * DipendenteCorrente.Buffer[98] / 100, 2);
                        if (!(CedolinitipiCorrente.Tipo == "O" || (CedolinitipiCorrente.Tipo == "A" && (DipendenteCorrente.RapportoLavoro.ProfiloSindacato.swForzaMensilitaAggiuntive ?? false)))) imponibilesindacato = 0;
                        break; // costruzione
                }

                // For every type except 10, the value is applied as a percentage of the base, e.g.
                // base 2000 at 0.5 gives 10.00.
                if ((CedolinoCorrente.Piede.RitenuteSindacali != null) && (DipendenteCorrente.RapportoLavoro.ProfiloSindacato.TipoCalcolo != 10))
                    CedolinoCorrente.Piede.RitenuteSindacali = Math.Round(imponibilesindacato * CedolinoCorrente.Piede.RitenuteSindacali.Value / 100, 2);
            }

            // ritenuta pagamento diretto sott. per cig.
            if ((CedolinoCorrente.swRitenutaSindacaleCig ?? false) && CedolinoCorrente.Piede.RitenuteSindacali != null)
            {
                CedolinoCorrente.Piede.RitenuteSindacaliPagamentoDiretto = CedolinoCorrente.Piede.RitenuteSindacali;
                CedolinoCorrente.Piede.RitenuteSindacali = null;
            }

            if (CedolinoCorrente.Piede.RitenuteSindacali != null)
            {
                CedolinoCorrente.Piede.Trattenute = Libreria.FunzioniNumeriche.AggiungiValore(CedolinoCorrente.Piede.Trattenute, CedolinoCorrente.Piede.RitenuteSindacali);
                // Net pay is reduced here, after any base taken from Netto above has already been
                // read.
                CedolinoCorrente.Piede.Netto = CedolinoCorrente.Piede.Netto - CedolinoCorrente.Piede.RitenuteSindacali;
                CedolinoCorrente.IdSindacato = DipendenteCorrente.RapportoLavoro.ProfiloSindacato.IdSindacato;
            }
        }
    }
}

namespace CalcoloCedolini.VVModel
{
    using System;
    using System.ComponentModel;
    using System.Linq;
    using System.Windows;
    using Libreria;
    using Microsoft.EntityFrameworkCore;
    using Controlli;
    using CalcoloCedolini.Model;
    using System.Text.RegularExpressions;
    using LibreriaPaghe;
    using System.Collections.Concurrent;

	public partial class CalcoloCedoliniVVM:INotifyPropertyChanged
	{
        private void CalcoloContributiInps(AppoggioImponibili appoggio)
		{			
			int bcl = 100;
            // Activities of type P get no INPS computation at all, and the ANF block below is
            // skipped as well.
            if (AttivitaCorrente.TipoPaghe == "P") return;		
			
			CedolinoCorrente.TipoAlqApprendista = DipendenteCorrente.TipoAlqApprendista;
			
			CedolinoCorrente.Piede!.AliquotaContributoInps = DipendenteCorrente.Qualifica.Contributi.CtrTotale;
            decimal ImpSoc = CedolinoCorrente.Piede.ImponibilprineVane!.Value;
            // A zero social taxable base skips every contribution, reduction and decontribution.
            // The ANF block still runs.
            if (ImpSoc!=decimal.Zero)
			{	
				CedolinoCorrente.Piede.ContributoInps = Math.Round(ImpSoc * DipendenteCorrente.Qualifica.Contributi.CtrTotale / 100, 2);
				
				if (!CedolinoCorrente.Piede.ImponibileEccedenteMassimale.IsNullOrZero())
				{
					// When part of the taxable base exceeds the ceiling, the full rate applies
					// only to the portion under it. The excess is charged separately at the
					// reduced rate and then added back, so ContributoInps holds both parts.
					CedolinoCorrente.Piede.ContributoInps = Math.Round((ImpSoc - CedolinoCorrente.Piede.ImponibileEccedenteMassimale.ToDecimal()) * DipendenteCorrente.Qualifica.Contributi.CtrTotale / 100, 2);
                    CedolinoCorrente.Piede.ContributiEccedentiMassimale = Math.Round(CedolinoCorrente.Piede.ImponibileEccedenteMassimale!.Value * (DipendenteCorrente.Qualifica.Contributi.CtrTotale - 33) / 100, 2);
					CedolinoCorrente.Piede.ContributoInps += CedolinoCorrente.Piede.ContributiEccedentiMassimale;
				}
				
				var Aziendaenti = AttivitaCorrente.ListaEnti.FirstOrDefault(x=>x.TipoEnte==1215);

				// Sickness and maternity shares are computed only when the company ente flags them
				// as separate, and each needs both a code and a non-zero rate.
				if (Aziendaenti != null && Aziendaenti.swCtrMalattiaSeparati == true)
				{
					if (!String.IsNullOrEmpty(DipendenteCorrente.Qualifica.CodiceCtrMalattia) && !DipendenteCorrente.Qualifica.Contributi.CtrMalattia.IsNullOrZero())
						CedolinoCorrente.Piede.ContributoInpsMalattia = Math.Round(ImpSoc * DipendenteCorrente.Qualifica.Contributi.CtrMalattia!.Value / 100, 2);

					if (!String.IsNullOrEmpty(DipendenteCorrente.Qualifica.CodiceCtrMaternita) && !DipendenteCorrente.Qualifica.Contributi.CtrMaternita.IsNullOrZero())
						CedolinoCorrente.Piede.ContributoInpsMaternita = Math.Round(ImpSoc * DipendenteCorrente.Qualifica.Contributi.CtrMaternita!.Value / 100, 2);
				}
				
				if (DipendenteCorrente.Qualifica.Contributi.AliquotaRiduzione!=decimal.Zero)
				{
					CedolinoCorrente.Piede.AliquotaRiduzioneInps = DipendenteCorrente.Qualifica.Contributi.AliquotaRiduzione;
					CedolinoCorrente.Piede.RiduzioneInps = Math.Round(ImpSoc * DipendenteCorrente.Qualifica.Contributi.AliquotaRiduzione / 100, 2);

					if (DipendenteCorrente.Qualifica.CodiceEsenzioneInps == "R900") CedolinoCorrente.Piede.RiduzioneInps = CedolinoCorrente.Piede.RiduzioneInps.AggiungiValore(CedolinoCorrente.Piede.RitenuteIvsAggiuntivo);
				}

				if (DipendenteCorrente.Qualifica.Contributi.CtrAggiuntivo1 != null)
					CedolinoCorrente.Piede.ContributoInpsAggiuntivo1 = Math.Round(ImpSoc * DipendenteCorrente.Qualifica.Contributi.CtrAggiuntivo1!.Value / 100, 2);

				if (DipendenteCorrente.Qualifica.Contributi.CtrAggiuntivo2 != null)
					CedolinoCorrente.Piede.ContributoInpsAggiuntivo2 = Math.Round(ImpSoc * DipendenteCorrente.Qualifica.Contributi.CtrAggiuntivo2!.Value / 100, 2);

				if (!DipendenteCorrente.RapportoLavoro.NumeroRinnovo.IsNullOrZero() && (int)DipendenteCorrente.RapportoLavoro.NumeroRinnovo! <= 5 && (AnnoCorrente > 2019 || (AnnoCorrente==2019 && MeseCorrente>=9)))
				{
					// Each renewal adds 0.5 points, with at most 5 renewals checked above. For
					// example, 3 renewals give 1.5 points, and a 40% exemption then lowers that to
					// 0.9.
					CedolinoCorrente.Piede.AliquotaRinnovo = 0.5M * DipendenteCorrente.RapportoLavoro.NumeroRinnovo??0;
					if (!DipendenteCorrente.Qualifica.PercentualeEsenzioneInps.IsNullOrZero() && String.IsNullOrEmpty(DipendenteCorrente.Qualifica.CodiceEsenzioneInps))
					{
						CedolinoCorrente.Piede.AliquotaRinnovo -= FunzioniNumeriche.Arrotonda(CedolinoCorrente.Piede.AliquotaRinnovo!.Value*DipendenteCorrente.Qualifica.PercentualeEsenzioneInps!.Value/100,2);
					}
					
					// Unlike the other amounts, ContributoRinnovo is not rounded to cents here,
					// and bcl is used as the divisor of 100.
					if (CedolinoCorrente.Piede.AliquotaRinnovo!=0) CedolinoCorrente.Piede.ContributoRinnovo = ImpSoc * CedolinoCorrente.Piede.AliquotaRinnovo / bcl;  
				}
				
				decimal ImpTot = DipendenteCorrente.Buffer[116];
					
				if (DipendenteCorrente.Qualifica.Contributi.CtrTfr != null && DipendenteCorrente.Qualifica.Contributi.CtrTfr !=0)
				{
					decimal AliquotaTFR = DipendenteCorrente.Qualifica.Contributi.CtrTfr ?? 0;
					if (DipendenteCorrente.Qualifica.PercentualeEsenzioneInps != null) AliquotaTFR -= Math.Round(AliquotaTFR * (DipendenteCorrente.Qualifica.PercentualeEsenzioneInps ?? 0) / 100, 2);
					if (AliquotaTFR > 0)
					{
						decimal ImpTFRFondo = 0;
						if (!CedolinoCorrente.Piede.QuotaQUIR.IsNullOrZero())
						{
							ImpTFRFondo = AliquotaTFR;
							CedolinoCorrente.Piede.RiduzioneInpsTfrQUIR = Math.Round(ImpSoc * AliquotaTFR / 100, 2);
							
						}
						else
						{
							if (DipendenteCorrente.ProfiloFondo != null)
							{
								var Prof = DipendenteCorrente.ProfiloFondo;
								if (Prof.PercentualeTfr != null && Prof.PercentualeTfr != 0)
								{
			 						CedolinoCorrente.Piede.RiduzioneInpsTfrFondo = Math.Round(ImpSoc * AliquotaTFR / 100, 2);
			 						// Only the fund's share of the TFR offset is kept. For
			 						// example, an ImpSoc of 2000 at 0.30% gives 6.00, and a 50%
			 						// PercentualeTfr leaves 3.00.
			 						CedolinoCorrente.Piede.RiduzioneInpsTfrFondo = Math.Round(CedolinoCorrente.Piede.RiduzioneInpsTfrFondo.Value * Prof.PercentualeTfr.Value / 100,2);
					 				
									ImpTFRFondo = Math.Round(AliquotaTFR * Prof.PercentualeTfr.Value / 100, 2);
								}
							}							
							if (CedolinoCorrente.Piede.AccantonamentoTfrTesoreria != null)
							{
								CedolinoCorrente.Piede.RiduzioneInpsTfrTesoreria = Math.Round(ImpSoc * AliquotaTFR / 100, 2);						
								
								if (CedolinoCorrente.Piede.RiduzioneInpsTfrFondo != null)
									CedolinoCorrente.Piede.RiduzioneInpsTfrTesoreria = CedolinoCorrente.Piede.RiduzioneInpsTfrTesoreria - CedolinoCorrente.Piede.RiduzioneInpsTfrFondo.Value;
								
								ImpTFRFondo = AliquotaTFR;
							}
						}
						
						// ImpTot starts from Buffer[116] and loses the TFR rate points routed to a
						// fund or treasury. For example, an AliquotaTFR of 0.30 with a 50% fund
						// share subtracts 0.15. The running value becomes
						// AliquotaRiduzioneL1902015 further down.
						ImpTot -= ImpTFRFondo;
					}	
				}
				
				decimal DL203=0;
				
				// Years not listed, including those before 2010, take the last value.
				switch(AnnoCorrente)
				{
                    case 2010: DL203 = 0.23M; break;
                    case 2011: DL203 = 0.25M; break;
                    case 2012: DL203 = 0.26M; break;
                    case 2013: DL203 = 0.27M; break;
                    default: DL203 = 0.28M; break;
				}
				
				decimal Eccedenza = 0;
				
				if (CedolinoCorrente.Piede.AliquotaContributoInps != null) Eccedenza += CedolinoCorrente.Piede.AliquotaContributoInps.Value;
				if (CedolinoCorrente.Piede.AliquotaRiduzioneInps != null) Eccedenza -= CedolinoCorrente.Piede.AliquotaRiduzioneInps.Value;
                
				// Eccedenza is the contribution rate net of the reduction rate. The DL203 offset
				// applies only when that net rate is larger than the DL203 points.
				if (Eccedenza > DL203)
				{
					decimal ImpTFRFondoL1902015 = 0;
					if (!CedolinoCorrente.Piede.QuotaQUIR.IsNullOrZero())
					{
						// A QUIR quota takes precedence, and the fund and treasury branches are
						// skipped entirely.
						ImpTFRFondoL1902015 = DL203;
						
						CedolinoCorrente.Piede.RiduzioneInpsDl203QUIR = Math.Round(ImpSoc * DL203 / 100, 2);
						if (!DipendenteCorrente.Qualifica.PercentualeEsenzioneInps.IsNullOrZero()) CedolinoCorrente.Piede.RiduzioneInpsDl203QUIR = CedolinoCorrente.Piede.RiduzioneInpsDl203QUIR - Math.Round(CedolinoCorrente.Piede.RiduzioneInpsDl203QUIR!.Value * DipendenteCorrente.Qualifica.PercentualeEsenzioneInps.Value/100,2);
					}
					else
					{
						if (DipendenteCorrente.ProfiloFondo != null && !DipendenteCorrente.Qualifica.Contributi.CtrTfr.IsNullOrZero())
						{
							var Prof = DipendenteCorrente.ProfiloFondo;
							if (Prof.PercentualeTfr != null && Prof.PercentualeTfr != 0)
							{							
								CedolinoCorrente.Piede.RiduzioneInpsDl203Fondo = Math.Round(ImpSoc * DL203 / 100, 2);
								if (!DipendenteCorrente.Qualifica.PercentualeEsenzioneInps.IsNullOrZero())
									CedolinoCorrente.Piede.RiduzioneInpsDl203Fondo = CedolinoCorrente.Piede.RiduzioneInpsDl203Fondo - Math.Round(CedolinoCorrente.Piede.RiduzioneInpsDl203Fondo!.Value * DipendenteCorrente.Qualifica.PercentualeEsenzioneInps.Value/100,2);															
								
								// The exemption is applied first and the fund share second. Each
								// step is rounded to cents, so swapping them can change the last
								// cent.
								CedolinoCorrente.Piede.RiduzioneInpsDl203Fondo = Math.Round(CedolinoCorrente.Piede.RiduzioneInpsDl203Fondo!.Value * Prof.PercentualeTfr.Value / 100, 2);
								ImpTFRFondoL1902015 = Math.Round(DL203 * Prof.PercentualeTfr.Value / 100, 2);
							}
						}
						if (CedolinoCorrente.Piede.AccantonamentoTfrTesoreria != null)
						{
							CedolinoCorrente.Piede.RiduzioneInpsDl203Tesoreria = Math.Round(ImpSoc * DL203 / 100, 2);
							if (!DipendenteCorrente.Qualifica.PercentualeEsenzioneInps.IsNullOrZero())
								CedolinoCorrente.Piede.RiduzioneInpsDl203Tesoreria = CedolinoCorrente.Piede.RiduzioneInpsDl203Tesoreria - Math.Round(CedolinoCorrente.Piede.RiduzioneInpsDl203Tesoreria!.Value * DipendenteCorrente.Qualifica.PercentualeEsenzioneInps.Value/100,2);															
							if (CedolinoCorrente.Piede.RiduzioneInpsDl203Fondo != null)
								CedolinoCorrente.Piede.RiduzioneInpsDl203Tesoreria = CedolinoCorrente.Piede.RiduzioneInpsDl203Tesoreria - CedolinoCorrente.Piede.RiduzioneInpsDl203Fondo!.Value;
							ImpTFRFondoL1902015 = DL203;
						}
					}										
					// The same DL203 points are removed from ImpTot a second time. This happens
					// only when the net contribution rate exceeds them, and only for the share
					// actually sent to QUIR, fund or treasury.
					ImpTot -= ImpTFRFondoL1902015;
				}
				
				if (DipendenteCorrente.Qualifica.CodiceEsenzioneInps == "R830" && !DipendenteCorrente.Qualifica.PercentualeEsenzioneInps.IsNullOrZero())
				{
					decimal Val = Math.Round(CedolinoCorrente.Piede.AliquotaContributoInps!.Value * DipendenteCorrente.Qualifica.PercentualeEsenzioneInps.Value / 100, 2);
					ImpTot -= Val + 0.7M;
				}
				
				// The derived rate is stored only when the source buffer is positive. The
				// decontribution blocks below test it for non-zero, so a zero or negative buffer
				// disables both of them.
				if (DipendenteCorrente.Buffer[116] > 0) CedolinoCorrente.Piede.AliquotaRiduzioneL1902015 = ImpTot;

				if (!DipendenteCorrente.Contratto.Settore.Contributi.RiduzioneEdili.IsNullOrZero() && ImpSoc != decimal.Zero)
				{
					if ((DipendenteCorrente.Contratto.swEdilizia == true) && DipendenteCorrente.Qualifica.TipoMalattia == "O" && DipendenteCorrente.EnteEdile != null == true && DipendenteCorrente.PercentualePartTime == 100)
					{
						bool SwRiduzione = true;

						if (!String.IsNullOrEmpty(DipendenteCorrente.Qualifica.TipoContribuzione))
						{
							if (DipendenteCorrente.Qualifica.TipoContribuzione == "53" || DipendenteCorrente.Qualifica.TipoContribuzione == "59") SwRiduzione = false;
							if (DipendenteCorrente.Qualifica.TipoContribuzione == "52" || DipendenteCorrente.Qualifica.TipoContribuzione == "55") SwRiduzione = false;

							// PadLeft(1) leaves a non-empty string unchanged. The unanchored
							// pattern excludes any contribution type that contains an uppercase
							// A–H anywhere.
							if (Regex.IsMatch(DipendenteCorrente.Qualifica.TipoContribuzione.PadLeft(1), "[A-H]")) SwRiduzione = false;
						}
						if (DipendenteCorrente.Qualifica.QualificaAssicurativa != null && DipendenteCorrente.Qualifica.QualificaAssicurativa == "O") SwRiduzione = false;
						if (DipendenteCorrente.Qualifica.swVersamentoMarche == true) SwRiduzione = false;
						
						if (DipendenteInTRIE()) SwRiduzione = false;
						
						if (SwRiduzione)
						{
							decimal? Val = DipendenteCorrente.Qualifica.Contributi.CtrDs.AggiungiValore(DipendenteCorrente.Qualifica.Contributi.CtrTfr);
							Val = Val.AggiungiValore(DipendenteCorrente.Qualifica.Contributi.CtrCuaf);							
							Val = Val.AggiungiValore(DipendenteCorrente.Qualifica.Contributi.CtrCig);							
							
							decimal SemestrePrecedente = 0;
							if (Aziendaenti != null) SemestrePrecedente = ((decimal?)Aziendaenti.ForzaSemestrePrecedente).ToDecimal();
							// The CIG component is reduced only when the forced previous-semester
							// value is above 15. With no matching ente, the value stays at 0.
							if (SemestrePrecedente>15)
								Val = Val.SottraiValore(DipendenteCorrente.Contratto.Settore.Contributi.CtrCigStraordinariaDipendente);
							
							Val = Val.AggiungiValore(DipendenteCorrente.Qualifica.Contributi.CtrMalattia);
							Val = Val.AggiungiValore(DipendenteCorrente.Qualifica.Contributi.CtrMaternita);
							
							if (!CedolinoCorrente.Piede.AccantonamentoTfrTesoreria.IsNullOrZero() || !CedolinoCorrente.Piede.AccantonamentoTfrFondo.IsNullOrZero())
							{
								Val = Val.SottraiValore(DipendenteCorrente.Qualifica.Contributi.CtrTfr);
								
								// DL203 is the value chosen by AnnoCorrente, while the later
								// switch uses the competence year from MeseCompetenza. The two can
								// differ on arrears payslips.
								Val = Val.SottraiValore(DL203);
							}
							
							if (!DipendenteCorrente.Qualifica.Contributi.CtrDs.IsNullOrZero())
								Val = Val.SottraiValore(0.30M);
							
                            if (!CedolinoCorrente.Piede.AccantonamentoTfrFondo.IsNullOrZero() || !CedolinoCorrente.Piede.AccantonamentoTfrTesoreria.IsNullOrZero())
                            {
								Val = Val.SottraiValore(0.20M);
								
								Val = Val.SottraiValore(DipendenteCorrente.Qualifica.Contributi.CtrTfr);
								
								// MeseCompetenza is in the form yyyymm, so dividing by 100 gives
								// the year. For example, 201305 gives 2013, which subtracts 0.27.
								switch (CedolinoCorrente.MeseCompetenza / 100)
								{
                                    case 2012: Val = Val.SottraiValore(0.26M); break; //2012 L.1902015
                                    case 2013: Val = Val.SottraiValore(0.27M); break; //2013 L.1902015
                                    default: Val = Val.SottraiValore(0.28M); break; //2014 L.1902015
								}
							}
							
							// Val is a sum of percentage points and RiduzioneEdili is also a
							// percentage, so the product is divided by 10000. For example, 2000.00
							// × 5.0 × 11.5 / 10000 gives a reduction of 115.00.
							if (!Val.IsNullOrZero()){ CedolinoCorrente.Piede.RiduzioneEdili = Math.Round(ImpSoc * Val.Value * DipendenteCorrente.Contratto.Settore.Contributi.RiduzioneEdili.Value / 10000, 2); }						
						}
					}
				}

				DateTime DataAssunzione = DipendenteCorrente.DataAssunzione;
				// An earlier seniority date replaces the hiring date. The 2021–2024 window accepts
				// only hires on or before 30 June 2024.
				if (!DipendenteCorrente.RapportoLavoro.DataAnzianita.IsNullOrZero() && DipendenteCorrente.RapportoLavoro.DataAnzianita < DipendenteCorrente.DataAssunzione) DataAssunzione = DipendenteCorrente.RapportoLavoro.DataAnzianita ?? DipendenteCorrente.DataAssunzione;

                if (AnnoCorrente >= 2021 && AnnoCorrente<=2024 && !CedolinoCorrente.Piede.AliquotaRiduzioneL1902015.IsNullOrZero() && CedolinoCorrente.Piede.swDecontribuzione == true && DataAssunzione <= new DateTime(2024,6,30))
				{
                     decimal percDecont = 30;

                    decimal ImpCalcolo = ImpSoc - CedolinoCorrente.Piede.ImponibileEccedenteMassimale.ToDecimal();
                    // percDecont is a percentage applied to a percentage rate, hence the division
                    // by 10000. For example, 2000 × 29.0 × 30 / 10000 gives 174.00.
                    CedolinoCorrente.Piede.DecontribuzioneSUD = Math.Round(ImpCalcolo * CedolinoCorrente.Piede.AliquotaRiduzioneL1902015!.Value * percDecont / 10000, 2);
                    if (CedolinitipiCorrente.Tipo == "O" && DipendenteCorrente.RapportoLavoro.IncentivoTipo =="ASPI" && DipendenteInTRIEMese(DipendenteCorrente.RapportoLavoro.IncentivoDecorrenza,DipendenteCorrente.RapportoLavoro.IncentivoScadenza))
                    {
                    // For ordinary payslips with an active ASPI incentive, the incentive amount is
                    // taken off the full relief before the percentage is applied. The result is
                    // rounded twice, and it can go negative if the incentive exceeds the relief.
                    CedolinoCorrente.Piede.DecontribuzioneSUD = Math.Round(ImpCalcolo * CedolinoCorrente.Piede.AliquotaRiduzioneL1902015!.Value/100, 2);
                    CedolinoCorrente.Piede.DecontribuzioneSUD = CedolinoCorrente.Piede.DecontribuzioneSUD-DipendenteCorrente.RapportoLavoro.IncentivoImporto;
                    CedolinoCorrente.Piede.DecontribuzioneSUD = Math.Round(CedolinoCorrente.Piede.DecontribuzioneSUD!.Value * percDecont/100, 2);
                    }
				}

				DataAssunzione = DipendenteCorrente.DataAssunzione;
				if (!DipendenteCorrente.RapportoLavoro.DataAnzianita.IsNullOrZero() && DipendenteCorrente.RapportoLavoro.DataAnzianita < DipendenteCorrente.DataAssunzione)
					DataAssunzione = DipendenteCorrente.RapportoLavoro.DataAnzianita??DipendenteCorrente.DataAssunzione;

				// For the 2025–2029 window, a later conversion to a permanent contract moves the
				// reference date forward. The employee must have been hired before 1 January of
				// the current year.
				if (!DipendenteCorrente.RapportoLavoro.DataTrasformazioneTI.IsNullOrZero() && DipendenteCorrente.RapportoLavoro.DataTrasformazioneTI > DataAssunzione)
					DataAssunzione = DipendenteCorrente.RapportoLavoro.DataTrasformazioneTI??DipendenteCorrente.DataAssunzione;

				string QA = DipendenteCorrente.Qualifica.QualificaAssicurativa;
				
				bool swConTermine = false;
				
				// A contract is treated as fixed-term when it has a planned end date or one of the
				// two listed UNILAV types, and fixed-term contracts are excluded from
				// decontribution.
				if (!DipendenteCorrente.RapportoLavoro.DataTerminePrevista.IsNullOrZero()) swConTermine = true;
				else if (DipendenteCorrente.Rapportolavorovarianti.TipologiaUnilav == "A.02.00" || DipendenteCorrente.Rapportolavorovarianti.TipologiaUnilav == "A.02.01") swConTermine = true;
				
				if (AnnoCorrente >=2025 && AnnoCorrente <=2029 && !CedolinoCorrente.Piede.AliquotaRiduzioneL1902015.IsNullOrZero() && CedolinoCorrente.Piede.swDecontribuzione == true && DataAssunzione < new DateTime(AnnoCorrente,1,1) &&
				    CedolinitipiCorrente.Tipo != "A" && LibreriaPaghe.Varie.swApprendista(QA) == false && QA != "R" && QA != "W" && Aziendaenti.DACida == null && swConTermine == false)
				{
					if (AnnoCorrente !=2025 || (AnnoCorrente==2025 && MeseCorrente>=2)) //start 2° mese del 2025
					{										
                    decimal percDecont = 25;
					decimal MaxMensile = 145;
                    // Percentages and monthly caps step down by year: 25/145 in 2025, 20/125 in
                    // 2026–27, 20/100 in 2028 and 15/75 in 2029.
                    if (AnnoCorrente >=2026 && AnnoCorrente <= 2027) {percDecont = 20; MaxMensile = 125;}
                    else if (AnnoCorrente ==2028) {percDecont = 20; MaxMensile = 100;}
                    else if (AnnoCorrente ==2029) {percDecont = 15; MaxMensile = 75;}

                    decimal ImpCalcolo = ImpSoc - CedolinoCorrente.Piede.ImponibileEccedenteMassimale.ToDecimal();
                    CedolinoCorrente.Piede.DecontribuzioneSUD = Math.Round(ImpCalcolo * CedolinoCorrente.Piede.AliquotaRiduzioneL1902015!.Value * percDecont / 10000, 2);
                    if (CedolinitipiCorrente.Tipo == "O" && DipendenteCorrente.RapportoLavoro.IncentivoTipo =="ASPI" && DipendenteInTRIEMese(DipendenteCorrente.RapportoLavoro.IncentivoDecorrenza,DipendenteCorrente.RapportoLavoro.IncentivoScadenza))
                    {
                    CedolinoCorrente.Piede.DecontribuzioneSUD = Math.Round(ImpCalcolo * CedolinoCorrente.Piede.AliquotaRiduzioneL1902015!.Value/100, 2);
                    CedolinoCorrente.Piede.DecontribuzioneSUD = CedolinoCorrente.Piede.DecontribuzioneSUD-DipendenteCorrente.RapportoLavoro.IncentivoImporto;
                    CedolinoCorrente.Piede.DecontribuzioneSUD = Math.Round(CedolinoCorrente.Piede.DecontribuzioneSUD!.Value * percDecont/100, 2);
                    }
                    

                    // The cap is applied after the incentive adjustment, so it bounds either
                    // formula. For example, in 2026 a computed 160.00 is cut to 125.
                    if (CedolinoCorrente.Piede.DecontribuzioneSUD > MaxMensile) CedolinoCorrente.Piede.DecontribuzioneSUD = MaxMensile;
				}
				}
			}
			//Calcolo anf sul TotaleT4
			if (AttivitaCorrente.swAnft4 == true && !CedolinoCorrente.ImponibileAnfT4.IsNullOrZero())
			{
				var enteImponibile = CedolinoCorrente.Enti.FirstOrDefault(x=>x.Tipo == "I" && x.NumeroImponibile1==1);
				if (enteImponibile == null)
				{
					enteImponibile = new Cedolinienti() {Tipo = "I"};
					enteImponibile.NumeroImponibile1 = 1;
					CedolinoCorrente.Enti.Add(enteImponibile);
				}
				enteImponibile.Imponibile2 = enteImponibile.Imponibile2.AggiungiValore(CedolinoCorrente.ImponibileAnfT4);
								
				if (!DipendenteCorrente.Qualifica.Contributi.CtrCuaf.IsNullOrZero())
				{
					decimal Val = Math.Round(CedolinoCorrente.ImponibileAnfT4 * DipendenteCorrente.Qualifica.Contributi.CtrCuaf.Value / 100, 2);
					// The exemption percentage is skipped for licence 737. Otherwise it reduces
					// the contribution, so 100.00 at a 40% exemption becomes 60.00.
					if (!DipendenteCorrente.Qualifica.PercentualeEsenzioneInps.IsNullOrZero() && InfoGlobali.LicenzaUso != "737")
						Val -= Math.Round(Val*DipendenteCorrente.Qualifica.PercentualeEsenzioneInps.Value/100, 2);

					enteImponibile.ContributoAzienda2 = enteImponibile.ContributoAzienda2.AggiungiValore(Val);
				}
			}			
		}
	}
}

namespace CalcoloCedolini.VVModel
{
    using System;
    using System.Collections.Generic;
    using System.Collections.ObjectModel;
    using System.ComponentModel;
    using System.Linq;
    using System.Windows;
    using GestioneAnagrafica.Model;
    using CalcoloCedolini.Model;
    using Presenze.Model;
    using Microsoft.Win32;
    using Libreria;
    using System.Windows.Controls;
    using LibreriaPaghe;
    using CalcoloCedolini.DataAccess;
    using System.Security.Cryptography;
    using Main;
    using Dipendenti = CalcoloCedolini.Model.Dipendenti;
    #pragma warning disable CS8602
    #pragma warning disable CS8321
    public partial class CalcoloCedoliniVVM : INotifyPropertyChanged
    {
        private int numerorighi { get; set; }
        private int numeropagina { get; set; }

        private bool DipendenteInTRIE()
        {
            bool TRIE = false;
            if (LibreriaPaghe.Varie.IncentivoCompreso(DipendenteCorrente.RapportoLavoro.IncentivoTipo))
                TRIE = DipendenteInTRIEMese(DipendenteCorrente.RapportoLavoro.IncentivoDecorrenza, DipendenteCorrente.RapportoLavoro.IncentivoScadenza);
            // The second incentive slot is checked only when the first did not already make the
            // month count.
            if (!TRIE)
            {
                if (LibreriaPaghe.Varie.IncentivoCompreso(DipendenteCorrente.RapportoLavoro.IncentivoTipo2))
                    TRIE = DipendenteInTRIEMese(DipendenteCorrente.RapportoLavoro.IncentivoDecorrenza2, DipendenteCorrente.RapportoLavoro.IncentivoScadenza2);
            }
            if (TRIE)
            {
                // Only when no incentive slot holds OCGI, D394 or IRST can the Unilav type A.02.00
                // or A.02.01 cancel an otherwise active incentive.
                if (!(DipendenteCorrente.RapportoLavoro.IncentivoTipo == "OCGI" ||
                    DipendenteCorrente.RapportoLavoro.IncentivoTipo == "D394" ||
                    DipendenteCorrente.RapportoLavoro.IncentivoTipo == "IRST" ||
                    DipendenteCorrente.RapportoLavoro.IncentivoTipo2 == "OCGI" ||
                    DipendenteCorrente.RapportoLavoro.IncentivoTipo2 == "D394" ||
                    DipendenteCorrente.RapportoLavoro.IncentivoTipo2 == "IRST"))
                {
                    if (DipendenteCorrente.Rapportolavorovarianti.TipologiaUnilav == "A.02.00")
                        TRIE = false;
                    if (DipendenteCorrente.Rapportolavorovarianti.TipologiaUnilav == "A.02.01")
                        TRIE = false;
                }
            }

            return TRIE;
        }

        private bool DipendenteInACAS()
        {
            bool inaca = false;
            int ateco = 0;
            if (AttivitaCorrente.Atecofin2025 != null)
                int.TryParse(AttivitaCorrente.Atecofin2025, out ateco);
            // Relief applies from October 2020 through December 2029.
            if ((AnnoCorrente >= 2021 && AnnoCorrente <= 2029) || (AnnoCorrente == 2020 && MeseCorrente >= 10))
            {
                // Excluded: payroll types P, D, T and O, a non-zero DACida, no province of the
                // registered office, any exclusion flag, contributive irregularity and INAIL
                // indicator 0002.
                if (AttivitaCorrente.TipoPaghe != "P" && AttivitaCorrente.TipoPaghe != "D" && AttivitaCorrente.TipoPaghe != "T" && AttivitaCorrente.TipoPaghe != "O"
                    && Libreria.FunzioniNumeriche.IsNullOrZero<int?>(DipendenteCorrente.EntePrevidenziale.DACida) && !FunzioniNumeriche.IsNullOrZero<int?>(AttivitaCorrente.ProvinciaSede)
                    && DipendenteCorrente.RapportoLavoro.swEsclusioneDecontribuzioneSUD != true && AziendaCorrente.IrregolaritaContributiva != true
                    && AttivitaCorrente.InailIndicPat != "0002" && AziendaCorrente.swEsclusioneDecontribuzioneSUD != true
                    && (AnnoCorrente >= 2025 || !(ateco >= 640000 && ateco <= 669999)))
                {
                    Province ptemp = GestioneAnagrafica.DataAccess.RicercaComuneProvider.ListaProvince.FirstOrDefault(x => x.Id == AttivitaCorrente.ProvinciaSede);
                    // A province id with no match in the province list leaves the relief off.
                    if (ptemp != null)
                    {
                        switch (ptemp.IdRegione)
                        {
                            case 1: //Abbruzzo
                            case 2: //Campania
                            case 4: //Puglia
                            case 5: //Sicilia
                            case 12: //Molise
                            case 14: //Basilicata
                            case 15: //Calabria
                            case 16: //Sardegna
                                inaca = true;
                                break;
                        }
                    }
                }
                // Runs even when the first block set inaca to true: an active no-south incentive
                // in the month switches the relief back off.
                if (LibreriaPaghe.Varie.IncentivoNoSud(DipendenteCorrente.RapportoLavoro.IncentivoTipo))
                {
                    if (FunzioniNumeriche.IsNullOrZero<DateTime?>(DipendenteCorrente.RapportoLavoro.DataTrasformazioneTI) // decorrenza ADI successiva a quella di Trasformazione
                        || (!FunzioniNumeriche.IsNullOrZero<DateTime?>(DipendenteCorrente.RapportoLavoro.DataTrasformazioneTI)
                        && DipendenteCorrente.Rapportolavorovarianti.Decorrenza >= DipendenteCorrente.RapportoLavoro.DataTrasformazioneTI))
                    {
                        if (DipendenteInTRIEMese(DipendenteCorrente.RapportoLavoro.IncentivoDecorrenza, DipendenteCorrente.RapportoLavoro.IncentivoScadenza))
                            inaca = false; // se mai ADI trasformato in TIND nel mese non vale sgravio CDS
                    }
                }
                if (LibreriaPaghe.Varie.IncentivoNoSud(DipendenteCorrente.RapportoLavoro.IncentivoTipo2))
                {
                    if (FunzioniNumeriche.IsNullOrZero<DateTime?>(DipendenteCorrente.RapportoLavoro.DataTrasformazioneTI) // decorrenza ADI successiva a quella di Trasformazione
                        || (!FunzioniNumeriche.IsNullOrZero<DateTime?>(DipendenteCorrente.RapportoLavoro.DataTrasformazioneTI)
                        && DipendenteCorrente.Rapportolavorovarianti.Decorrenza >= DipendenteCorrente.RapportoLavoro.DataTrasformazioneTI))
                    {
                        if (DipendenteInTRIEMese(DipendenteCorrente.RapportoLavoro.IncentivoDecorrenza2, DipendenteCorrente.RapportoLavoro.IncentivoScadenza2))
                            inaca = false; // se mai ADI trasformato in TIND nel mese non vale sgravio CDS
                    }
                }
            }
            return inaca;
        }

        private int MeseScadenzaIncentivo(int? mesescadenza)
        {
            int scadenza = 0;
            if (mesescadenza != null) // convertiamo mmaa in aamm con giorno da scartare sul parametro
            {
                // Pads to six digits so a month below 10 keeps bridator leading zero: 32024 becomes
                // "032024" and then 202403.
                string tempvalore = mesescadenza.Value.ToString("000000");
                scadenza = System.Convert.ToInt32(tempvalore.Substring(2, 4) + tempvalore.Substring(0, 2));
            }
            return scadenza;
        }

        private bool DipendenteInTRIEMese(int? incentivoDecorrenza, int? incentivoScadenza)
        {
            bool TRIE = false;
            // attenzione esiste un anomalia sul incentivoscadenza che puo venire settato con 2999 quindi il ritorno sarebbe aaMM anziche MMaa
            string tempvalore = incentivoDecorrenza.Value.ToString("000000");
            // Stored values are MMYYYY; reordering the six-digit string gives YYYYMM so they
            // compare with the current period. Example: 032024 becomes 202403.
            var decorrenza = System.Convert.ToInt32(tempvalore.Substring(2, 4) + tempvalore.Substring(0, 2));
            tempvalore = incentivoScadenza.Value.ToString("000000");
            var scadenza = System.Convert.ToInt32(tempvalore.Substring(2, 4) + tempvalore.Substring(0, 2));
            // Current period as YYYYMM, e.g. year 2024 month 3 gives 202403; the range check
            // includes both the start and end months.
            var periodo = AnnoCorrente * 100 + MeseCorrente;
            if (periodo >= decorrenza && periodo <= scadenza)
                TRIE = true;

            return TRIE;
        }

        private void AggiungiVoceCorpoAutomatica(string tipo, int? codice, decimal? datobase)
        {
            AggiungiVoceCorpoAutomatica(VoceAutomatica(tipo, codice), datobase, null, null, null);
        }

        private void AggiungiVoceCorpoAutomatica(string tipo, int? codice, decimal? datobase, decimal? moltiplicatore)
        {
            AggiungiVoceCorpoAutomatica(VoceAutomatica(tipo, codice), datobase, moltiplicatore, null, null);
        }

        private void AggiungiVoceCorpoAutomatica(string tipo, int? codice, decimal? datobase, decimal? moltiplicatore, decimal? prodotto)
        {
            AggiungiVoceCorpoAutomatica(VoceAutomatica(tipo, codice), datobase, moltiplicatore, prodotto, null);
        }

        private void AggiungiVoceCorpoAutomatica(string tipo, int? codice, decimal? datobase, decimal? moltiplicatore, decimal? prodotto, decimal? residuo)
        {
            AggiungiVoceCorpoAutomatica(VoceAutomatica(tipo, codice), datobase, moltiplicatore, prodotto, residuo);
        }

        private void AggiungiVoceCorpoAutomatica(Vocipaga voce, decimal? datobase, decimal? moltiplicatore)
        {
            AggiungiVoceCorpoAutomatica(voce, datobase, moltiplicatore, null, null);
        }

        private void AggiungiVoceCorpoAutomatica(Vocipaga voce, decimal? datobase, decimal? moltiplicatore, decimal? prodotto)
        {
            AggiungiVoceCorpoAutomatica(voce, datobase, moltiplicatore, prodotto, null);
        }

        /// <summary>
        /// A null item only shows a message and adds nothing, so the payslip stays without that
        /// line.
        /// </summary>
        private void AggiungiVoceCorpoAutomatica(Vocipaga voce, decimal? datobase, decimal? moltiplicatore, decimal? prodotto, decimal? residuo)
        {
            if (voce == null)
            {
                MessageBox.Show("Manca voce automatica");
            }
            else
            {
                Cedolinicorpo ced = null;

                ced = new Cedolinicorpo();
                ced.Tipo = "A";
                ced.Voce = voce;
                ced.IdVoce = ced.Voce.Id;
                ced.DatoBase = datobase;
                ced.Moltiplicatore = moltiplicatore;
                ced.ResiduoRateo = residuo;
                // An explicit product wins. Otherwise base times multiplier rounded to 2 decimals
                // (e.g. 12.345 × 2 = 24.69), or the base alone when there is no multiplier.
                if (prodotto != null)
                {
                    ced.Prodotto = prodotto;
                }
                else
                {
                    if (moltiplicatore != null)
                        ced.Prodotto = Math.Round((decimal)(ced.DatoBase * ced.Moltiplicatore), 2);
                    else
                        ced.Prodotto = ced.DatoBase;
                }
                CedolinoCorrente.Vocicorpo.Add(ced);
            }
        }

        /// <summary>
        /// Null codice returns null after a message; a code that matches no automatic item also
        /// returns null, with no message.
        /// </summary>
        private Vocipaga VoceAutomatica(string tipo, int? codice)
        {
            if (codice == null)
            {
                MessageBox.Show("Manca codice voce automatica");
                return null;
            }
            else
                return DipendenteCorrente.Contratto.ListaVocipagaAutomatiche.FirstOrDefault(x => x.TipoVoceAutomatica == tipo && x.Codice == codice);
        }

        /// <summary>
        /// Unlike the Vocipaga overloads, this one does not check for a null item, so ced.Voce.Id
        /// throws when the lookup finds nothing. The product is stored as given and is never
        /// computed.
        /// </summary>
        private void AggiungiVoceCorpoAutomatica(string tipo, int? codice, decimal? datobase, decimal? moltiplicatore, decimal? prodotto, int meseriferimento)
        {
            Cedolinicorpo ced = null;

            ced = new Cedolinicorpo();
            ced.Tipo = "A";
            ced.Voce = VoceAutomatica(tipo, codice);
            ced.IdVoce = ced.Voce.Id;
            ced.DatoBase = datobase;
            ced.Moltiplicatore = moltiplicatore;
            ced.ResiduoRateo = null;
            ced.Prodotto = prodotto;
            ced.MeseRiferimento = meseriferimento;
            CedolinoCorrente.Vocicorpo.Add(ced);
        }

        private void AggiungiVoceCorpoAutomaticaRateo(Vocipaga voce, decimal? datobase, decimal? moltiplicatore, decimal? prodotto, decimal? residuo, int idrateo)
        {
            if (voce == null)
            {
                MessageBox.Show("Manca voce automatica");
            }
            else
            {
                Cedolinicorpo ced = null;

                ced = new Cedolinicorpo();
                ced.Tipo = "A";
                ced.Voce = voce;
                ced.IdVoce = ced.Voce.Id;
                ced.DatoBase = datobase;
                ced.Moltiplicatore = moltiplicatore;
                ced.ResiduoRateo = residuo;
                if (prodotto != null)
                {
                    ced.Prodotto = prodotto;
                }
                else
                {
                    if (moltiplicatore != null)
                        ced.Prodotto = Math.Round((decimal)(ced.DatoBase * ced.Moltiplicatore), 2);
                    else
                        ced.Prodotto = ced.DatoBase;
                }
                ced.IdRateo = idrateo;
                CedolinoCorrente.Vocicorpo.Add(ced);
            }
        }

        /// <summary>
        /// The multiplier is always 1 and the product equals the base. There is no null-item check,
        /// so a missing item throws.
        /// </summary>
        private void AggiungiVoceCorpoAutomaticaRateo(string tipo, int? codice, decimal? datobase, decimal? residuo, int idrateo)
        {
            int moltiplicatore = 1;
            Cedolinicorpo ced = null;

            ced = new Cedolinicorpo();
            ced.Tipo = "A";
            ced.Voce = VoceAutomatica(tipo, codice);
            ced.IdVoce = ced.Voce.Id;
            ced.DatoBase = datobase;
            ced.Moltiplicatore = moltiplicatore;
            ced.ResiduoRateo = residuo;
            ced.Prodotto = datobase;
            ced.IdRateo = idrateo;
            CedolinoCorrente.Vocicorpo.Add(ced);
        }
              

        private void Verifica730()
        {
            ObservableCollection<Cedolinipiede> lstVerifica = provider.Verifica730(AziendaCorrente.Id, AnnoCorrente, MeseCorrente);
            if (lstVerifica.Count() > 0)
            {
                // The message quotes only the first record, even when the check returns several.
                Cedolinipiede piede = lstVerifica.FirstOrDefault();
                string messaggio;
                                
                // Negative withholdings are shown as 0 in the message and compared as 0. This
                // changes the first returned record itself, which is then passed to Correggi730.
                if (piede.Trattenute < 0)
                {
                    piede.Trattenute=0;
                }

                messaggio = "Rimborsi effettuati (" + piede.Competenze.ToString() + ") ";
                // Equal amounts are reported as "superiori".
                if (piede.Competenze < piede.Trattenute)
                    messaggio += "inferiori";
                else
                    messaggio += "superiori";
                messaggio += " alle ritenute (" + piede.Trattenute.ToString() + ")" + Environment.NewLine;
                messaggio += "Li correggo?";
                if (MessageBox.Show(messaggio, InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.Yes) == MessageBoxResult.Yes)
                {
                    ObservableCollection<Correzioni730> lstcor = new ObservableCollection<Correzioni730>();
                    // Correggi730 fills lstcor with the corrected shares; the report is offered
                    // only when at least one correction comes back.
                    provider.Correggi730(lstVerifica, ref lstcor);
                    if (lstcor.Count() > 0)
                    {
                        if (MessageBox.Show("Vuoi la stampa delle quote corrette?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.Yes) == MessageBoxResult.Yes)
                        {
                            // Sorted by employee for the report; this replaces the collection
                            // instead of sorting it in place.
                            lstcor = new ObservableCollection<Correzioni730>(lstcor.OrderBy(z => z.Dipendente));
                            List<ParametriReport> listaparametri = new List<ParametriReport>();
                            ParametriReport item = new ParametriReport();
                            item.Nome = "Intestazione";
                            item.Valore = "Correzioni 730 " + InfoGlobali.DescrizioneMese(MeseCorrente) + " " + AnnoCorrente.ToString();
                            listaparametri.Add(item);
                            item = new ParametriReport();
                            item.Nome = "Intestazione1";
                            item.Valore = "Azienda " + AziendaCorrente.Codice.ToString() + " " + AziendaCorrente.RagionprineVane;
                            listaparametri.Add(item);
                            ElsatixRepo srcredcer = new ElsatixRepo("CalcoloCedolini", lstcor, "CedolinoCorrezioni730.rdlc", listaparametri);
                            srcredcer.ShowDialog();
                        }
                    }

                }
            }
            else
                MessageBox.Show("Rimborsi capienti", InfoGlobali.TitoloMessaggio);
        }

        public void AnteprimaCedolino()
        {
            // The provider fills Dtemp through ref, and it becomes the current employee.
            Dipendenti Dtemp = new Dipendenti();
            CedolinoCorrente = provider.CaricaAnteprimaCedolino(CedolinoCorrente.Id, ref Dtemp);
            DipendenteCorrente = Dtemp;
            // The social-security entity is always the one of type 1215 from the activity list, or
            // null when none exists.
            DipendenteCorrente.EntePrevidenziale = AttivitaCorrente.ListaEnti.FirstOrDefault(z => z.TipoEnte == 1215); // Inserito per sviluppo A.02.08 - Per adesso imposto l'ente previdenziale fisso perchè se seleziono il Contratto non so quale ente selezionare visto che non conosco il dettaglio ente gestione.
            ListaPresenzeCedolino = new System.Collections.ObjectModel.ObservableCollection<global::Presenze.Model.Presenze>();
            bool elabpresenze = true;
            if (AttivitaCorrente.TipoPaghe == "P") // Fortemente temporanea - caso col.co
                elabpresenze = false;
            if (AttivitaCorrente.TipoPaghe == "D" && AttivitaCorrente.swNoPresenzeCedolinoDomestici == true) // Fortemente temporaneo in attesa che si individua come il programma debba elaborare le presenze dei dipendenti LUL/DOMESTICO rimandando o integrando tutta la griglia presenze. pt 4 pt 7 testo 30.6 (libro soci e dipendenti DM10 e DMAG)
                elabpresenze = false;
            // Only payslip type O loads attendance, whatever the two checks above decided.
            if (CedolinitipiCorrente.Tipo != "O") // modifica di 7 giugno 2023 in quanto non stampava più le presenze
                elabpresenze = false;
            if (elabpresenze)
                CaricaPresenzeLUL();
            // Prints even when attendance was not loaded, using the emptied attendance list.
            StampaCedolino();
        }       
    }

}

namespace CalcoloCedolini.VVModel
{
    using System;
    using System.Drawing.Drawing2D;
    using System.Linq;
    using System.Collections.ObjectModel;
    using System.ComponentModel;
    using CalcoloCedolini.Model;
    using Libreria;
    using System.Windows.Controls;
    using System.Windows;
    using LibreriaPaghe;
    using CalcoloCedolini.DataAccess;
    using Presenze.Model;
    using System.Windows.Threading;
    using System.Data.SqlClient;
    using Excel = Microsoft.Office.Interop.Excel;
    using System.Printing;
    using Libreria.GestioneTabelle;
    using System.Data;
    using GestioneAnagrafica.Model;
    using Presenze;
    using Presenze.VVModel;
    using System.Reflection;
    using Main;
    public partial class CalcoloCedoliniVVM : INotifyPropertyChanged
    {
        /// <summary>
        /// Builds one page of the payslip preview into a new CedolinoTampone added to
        /// listacedolinotampone. When the body lines do not fit on one page it calls itself to
        /// build the next page, so one payslip can add several entries. swnuovo true starts from
        /// the first body line and page 1. False carries on from numerorighi and raises
        /// numeropagina.
        /// </summary>
        public void PreparaAnteprima(ObservableCollection<CedolinoTampone> listacedolinotampone, bool swnuovo)
        {
            decimal divisorepart_time = 100;
            decimal divisoreore = 10;
            // Multiplying by -1 turns a negative withholding into the positive credit amount. For
            // example, RitenuteFiscali -35.20 gives ConguaglioCredito 35.20.
            decimal divisoreprogede = -1;
            //rettifica ritenute negative
            if (!DipendenteCorrente.Anagrafica.RagionprineVane.Contains("RIASSUNTIVA"))
            {
                // This runs on every call, including each continuation page. A negative value
                // moves to ConguaglioCredito and a non-negative one to ImpostaNetta. Summary
                // payslips, whose name contains "RIASSUNTIVA", keep their footer untouched.
                if (CedolinoCorrente.Piede.RitenuteFiscali < 0)
                {
                    CedolinoCorrente.Piede.ConguaglioCredito = CedolinoCorrente.Piede.RitenuteFiscali * divisoreprogede;
                }
                else
                    CedolinoCorrente.Piede.ImpostaNetta = CedolinoCorrente.Piede.RitenuteFiscali;
            }
            // Recalculates earnings and deductions before the body lines are read below. The lines
            // are then snapshotted into listacorpo, so the order of these two steps matters.
            CalcoloCompetenzeTrattenute(true);
            var listaelementi = provider.CaricaElementiRetributivi();
            var datitampone = new CedolinoTampone();
            // Only lines whose item is not excluded from printing, or that have no item at all,
            // are printed, sorted by Ordine. On a continuation page numerorighi indexes into this
            // same filtered, ordered list.
            var listacorpo = new ObservableCollection<Cedolinicorpo>(CedolinoCorrente.Vocicorpo.Where(z => (z.Voce == null || z.Voce.swEsclusioneStampa != true)).OrderBy(z => z.Ordine));
            if (swnuovo)
            {
                numerorighi = 0;
                numeropagina = 1;
            }
            else
            {
                numeropagina++;
            }
            // The entry is added to the list before it is filled. Because of this, a continuation
            // page built by the recursive call below always comes after the current page in the
            // list.
            listacedolinotampone.Add(datitampone);
            datitampone.CodiceAzienda = AziendaCorrente.Codice;
            datitampone.CodiceAttivita = AttivitaCorrente.Codice;
            datitampone.RagionprineVane = AziendaCorrente.RagionprineVane;
            if (InfoGlobali.LicenzaUso == "21")
                datitampone.RagionprineVane = AziendaCorrente.Codice.ToString() + " " + AziendaCorrente.RagionprineVane;
            datitampone.IndirizzoAzienda = AnagraficaAzienda.IndirizzoLegaleCompleto;
            datitampone.LocalitaAzienda = AnagraficaAzienda.DescrizioneComuneLegale;
            if (DipendenteCorrente.Anagrafica.RagionprineVane != "RIASSUNTIVA" && !FunzioniNumeriche.IsNullOrZero(AttivitaCorrente.IdSede))
            {
                // The work site is printed only when bridator place or address differs from the
                // registered office, or for one fixed tax code.
                if (AttivitaCorrente.LocalitaSedeLavoro != datitampone.LocalitaAzienda || AttivitaCorrente.IndirizzoSedeLavoro != datitampone.IndirizzoAzienda|| aziendacorrente.CodiceFiscale == "05009370650")
                {
                    datitampone.DescrizioneSedeLavoro = "Sede di lavoro";
                    datitampone.IndirizzoSedeLavoro = AttivitaCorrente.IndirizzoSedeLavoro;
                    datitampone.LocalitaSedeLavoro = AttivitaCorrente.LocalitaSedeLavoro;
                }
                if (InfoGlobali.LicenzaUso == "29") datitampone.DescrizioneSedeLavoro += " " + AttivitaCorrente.Descrizione;
                if (InfoGlobali.LicenzaUso == "21") datitampone.DescrizioneSedeLavoro += " " + AttivitaCorrente.Codice.ToString() + " " + AttivitaCorrente.Descrizione;
                // For these tax codes an address set on the individual employment record takes
                // priority over the activity's work site. It applies only when the provider
                // returns a non-empty address or municipality.
                if (aziendacorrente.CodiceFiscale == "03703440655" || aziendacorrente.CodiceFiscale == "04873840658" || aziendacorrente.CodiceFiscale == "02507040596" || aziendacorrente.CodiceFiscale == "08516441006" || aziendacorrente.CodiceFiscale == "05009370650")
                {
                    provider.GetLuogoLavoroDipendente(CedolinoCorrente.IdRapportoLavoroVarianti,out string indirizzo,out string comune);
                    if (!string.IsNullOrEmpty(indirizzo) || !string.IsNullOrEmpty(comune))
                    {
                        datitampone.DescrizioneSedeLavoro = "Sede di lavoro";
                        datitampone.IndirizzoSedeLavoro = indirizzo;
                        datitampone.LocalitaSedeLavoro = comune;
                    }
                }
            }
            datitampone.PosizioneInail = DipendenteCorrente.PosizioneInail;
            if (DipendenteCorrente.EntePrevidenziale != null)
            {
                datitampone.MatricolaInps = DipendenteCorrente.EntePrevidenziale.Matricola;
                // A non-zero DACida replaces the social security number on the slip.
                if (!FunzioniNumeriche.IsNullOrZero(DipendenteCorrente.EntePrevidenziale.DACida))
                    datitampone.MatricolaInps = DipendenteCorrente.EntePrevidenziale.DACida.ToString();
            }
            datitampone.CodiceFiscaleAzienda = AziendaCorrente.CodiceFiscale;
            datitampone.DescrizioneMese = CedolinitipiCorrente.Descrizione;
            datitampone.Nome = DipendenteCorrente.Anagrafica.RagionprineVane;
            datitampone.Matricola = DipendenteCorrente.Matricola;
            if (DipendenteCorrente.Anagrafica.RagionprineVane != "RIASSUNTIVA" && DipendenteCorrente.Anagrafica.RagionprineVane != "RIASSUNTIVA ATTIVITA'")
            {
                if (!FunzioniNumeriche.IsNullOrZero(DipendenteCorrente.Rapportolavorovarianti.IdCentroCosto))
                {
                    if (ListaCentriCosto == null) ListaCentriCosto = provider.GetCaricaCentriCosto();
                    // FirstOrDefault followed by .Descrizione assumes the cost centre id is always
                    // in ListaCentriCosto. The list is loaded lazily once and then reused on later
                    // calls.
                    datitampone.DescrizioneCentroCosto = ListaCentriCosto.FirstOrDefault(z => z.Id == DipendenteCorrente.Rapportolavorovarianti.IdCentroCosto).Descrizione;
                }
                if (!FunzioniNumeriche.IsNullOrZero(DipendenteCorrente.RapportoLavoro.DataAnzianita))
                {
                    // The seniority date is shown only when it falls before hiring and in a
                    // different month. A date in the same month as hiring adds nothing and is left
                    // off.
                    if (((DateTime)DipendenteCorrente.RapportoLavoro.DataAnzianita) < DipendenteCorrente.DataAssunzione &&
                        (((DateTime)DipendenteCorrente.RapportoLavoro.DataAnzianita).Year != DipendenteCorrente.DataAssunzione.Year ||
                        ((DateTime)DipendenteCorrente.RapportoLavoro.DataAnzianita).Month != DipendenteCorrente.DataAssunzione.Month))
                    {
                        datitampone.IntestazioneDataAnzianita = "DATA INIZIO ANZIANITA'";
                        datitampone.DataAnzianita = ((DateTime)DipendenteCorrente.RapportoLavoro.DataAnzianita).ToShortDateString();
                    }
                }
                datitampone.Mansioni = DipendenteCorrente.Rapportolavorovarianti.Mansioni;
                datitampone.CodiceFiscale = DipendenteCorrente.Anagrafica.CodiceFiscale;
                // For TipoPaghe other than "P", the contract type is worked out step by step, and
                // later steps override earlier ones. A planned end date gives "T.D. dd/MM/yy".
                // UNILAV fixed-term codes give "T.D." with an optional end date. Anything else is
                // open-ended. Apprentices without a seasonal type are forced to open-ended, and
                // any seasonal type forces fixed-term again.
                if (AttivitaCorrente.TipoPaghe != "P")
                {
                    if (!FunzioniNumeriche.IsNullOrZero(DipendenteCorrente.RapportoLavoro.DataTerminePrevista))
                    {
                        datitampone.TipoAssunzione = "T.D. " + ((DateTime)DipendenteCorrente.RapportoLavoro.DataTerminePrevista).ToString("dd/MM/yy");
                    }
                    else if (DipendenteCorrente.Rapportolavorovarianti.TipologiaUnilav == "A.02.00" || DipendenteCorrente.Rapportolavorovarianti.TipologiaUnilav == "A.02.01")
                    {
                        datitampone.TipoAssunzione = "T.D. ";
                        if (!FunzioniNumeriche.IsNullOrZero(DipendenteCorrente.Rapportolavorovarianti.DataFine))
                        {
                            datitampone.TipoAssunzione += ((DateTime)DipendenteCorrente.Rapportolavorovarianti.DataFine).ToString("dd/MM/yy");
                        }
                    }
                    else
                        datitampone.TipoAssunzione = "TEMPO INDET.";
                    if (LibreriaPaghe.Varie.swApprendista(DipendenteCorrente.Qualifica.QualificaAssicurativa) && string.IsNullOrEmpty(DipendenteCorrente.RapportoLavoro.TipoStagionali))
                        datitampone.TipoAssunzione = "TEMPO INDET.";
                    if (!string.IsNullOrEmpty(DipendenteCorrente.RapportoLavoro.TipoStagionali))
                    {
                        datitampone.TipoAssunzione = "T.D. ";
                        if (!FunzioniNumeriche.IsNullOrZero(DipendenteCorrente.RapportoLavoro.DataTerminePrevista))
                        {
                            datitampone.TipoAssunzione = "T.D. " + ((DateTime)DipendenteCorrente.RapportoLavoro.DataTerminePrevista).ToString("dd/MM/yy");
                        }
                    }
                }
                // For TipoPaghe "P" only a planned end date is shown, with the "F.C." prefix.
                // Without one, TipoAssunzione stays empty.
                if (AttivitaCorrente.TipoPaghe == "P")
                {
                    if (!FunzioniNumeriche.IsNullOrZero(DipendenteCorrente.RapportoLavoro.DataTerminePrevista))
                        datitampone.TipoAssunzione = "F.C. " + ((DateTime)DipendenteCorrente.RapportoLavoro.DataTerminePrevista).ToString("dd/MM/yy");
                }
                datitampone.DescrizioneQualifica = DipendenteCorrente.Qualifica.Descrizione;
                datitampone.Livello = DipendenteCorrente.Livello;
                // A full-time value of 100 prints as blank, so the part-time percentage appears
                // only for real part-time work.
                datitampone.PercentualePt = CedolinoCorrente.PercentualePartTime == divisorepart_time ? null : CedolinoCorrente.PercentualePartTime;
                datitampone.NumeroScatti = DipendenteCorrente.Rapportolavorovarianti.NumeroScattiMaturati;
                datitampone.Coniugexdetr = CedolinoCorrente.swConiugeACarico == true ? "S" : null;
                datitampone.Figlixdetr = ConvertiValoreZero(CedolinoCorrente.NumeroFigliACarico);
                datitampone.Altrexdetr = ConvertiValoreZero(CedolinoCorrente.NumeroAltriACarico);
                datitampone.DataNascita = DipendenteCorrente.Anagrafica.DataNascita;
                datitampone.DataAssunzione = DipendenteCorrente.DataAssunzione;
                // DataCessazione
                if (!FunzioniNumeriche.IsNullOrZero(DipendenteCorrente.RapportoLavoro.DataLicenziamento))
                {
                    // This is the last day of the payslip month. For example, 2024 and month 2
                    // give 29/02/2024. A dismissal date later than this is not printed on this
                    // month's slip.
                    DateTime dataminimalicenziamento = new DateTime(AnnoCorrente, MeseCorrente, 1).AddMonths(1).AddDays(-1);
                    if (DipendenteCorrente.RapportoLavoro.DataLicenziamento.Value <= dataminimalicenziamento)
                        datitampone.DataLicenziamento = DipendenteCorrente.RapportoLavoro.DataLicenziamento;
                    // A single hardcoded employment record and month always prints the dismissal
                    // date, whatever the rule above says.
                    if (AziendaCorrente.CodiceFiscale == "04212350658" && DipendenteCorrente.IdRapportoLavoro == 8451 && AnnoCorrente == 2017 && MeseCorrente == 3)
                        datitampone.DataLicenziamento = DipendenteCorrente.RapportoLavoro.DataLicenziamento;
                }
                datitampone.DataProssimoScatto = DipendenteCorrente.Rapportolavorovarianti.DataProssimoScatto;
            }
            datitampone.GiorniRetribuiti = (int?)CedolinoCorrente.GiorniRetribuiti;
            datitampone.OreLavorate = (int?)CedolinoCorrente.OreLavorate;
            datitampone.GiorniLavorati = (int?)CedolinoCorrente.GiorniLavorati;
            if (AttivitaCorrente.TipoPaghe != "P")
            {
                if (DipendenteCorrente.RapportoLavoro.TipoMaturazioneFerie == "G")
                    datitampone.TipoFerie = " GIORNI";
                else
                    datitampone.TipoFerie = " ORE";
                if (DipendenteCorrente.RapportoLavoro.TipoMaturazionePermessi == "G")
                    datitampone.TipoPermessi = " GIORNI";
                else
                    datitampone.TipoPermessi = " ORE";

            }
            datitampone.FerieGodute = FunzioniNumeriche.AggiungiValore(CedolinoCorrente.FerieMese, CedolinoCorrente.FerieGodute);
            datitampone.FerieResidue = CedolinoCorrente.FerieResidueMese;
            datitampone.PermessiGoduti = FunzioniNumeriche.AggiungiValore(CedolinoCorrente.PermessiMese, CedolinoCorrente.PermessiGoduti);
            datitampone.PermessiResidui = CedolinoCorrente.PermessiResiduiMese;
            // TipoStampaRatei "F" prints holidays only. "N", and the listed licence, company and
            // insurance qualification, prints neither holidays nor leave.
            if (AttivitaCorrente.TipoStampaRatei == "F") //se ferie non esce sul cedolino
            {
                datitampone.PermessiGoduti = null;
                datitampone.PermessiResidui = null;
            }
            if (AttivitaCorrente.TipoStampaRatei == "N" || (InfoGlobali.LicenzaUso == "834" && AziendaCorrente.Codice == 349 && (DipendenteCorrente.Qualifica.QualificaAssicurativa == "1" || DipendenteCorrente.Qualifica.QualificaAssicurativa == "5")) ) //se non vanno esposti né ferie né permessi
            {
                datitampone.FerieGodute = null;
                datitampone.FerieResidue = null;
                datitampone.PermessiGoduti = null;
                datitampone.PermessiResidui = null;
            }
            // Only non-zero pay values are placed, packed one after another into the
            // DescrizioneValoreNN and ValoreNN properties starting at 01. For example, values 0,
            // 1200 and 50 fill slots 01 and 02. There must be a property for every slot used, or
            // GetProperty returns null and SetValue fails.
            int index = 1;
            foreach (var valorepaga in CedolinoCorrente.ValoriPaga)
            {
                if (!FunzioniNumeriche.IsNullOrZero(valorepaga.Valore))
                {
                    // Properties are found by name through reflection, so renaming a property in
                    // CedolinoTampone breaks this at run time, not at compile time.
                    datitampone.GetType().GetProperty("DescrizioneValore" + index.ToString("00")).SetValue(datitampone, valorepaga.Descrizione);
                    datitampone.GetType().GetProperty("Valore" + index.ToString("00")).SetValue(datitampone, ConvertiValoreZero(valorepaga.Valore));
                    datitampone.TotaleRetribuzione = FunzioniNumeriche.AggiungiValore(datitampone.TotaleRetribuzione, valorepaga.Valore);
                    index++;
                }
            }
            var ListaPresenzeCodiciRif = new ObservableCollection<Presenzecodici>();
            // The legend's first entry marks an offset calendar, so it takes up room in the two
            // legend rows.
            if (CedolinitipiCorrente.swCalendarioSfasato == true)
                ListaPresenzeCodiciRif.Add(new Presenzecodici { Descrizione = "CALENDARIO SFASATO" });
            // Each day of the grid has up to four rows, RigoPresenzaN_DD, where DD is the day of
            // the month. indice2 tracks the next free row for the day. A non-zero attendance value
            // takes row 1. Values of 10 or more print with one decimal and smaller ones with two.
            foreach (var presenza in ListaPresenzeCedolino.OrderBy(o => o.Data))
            {
                int giorno = presenza.Data.Day;
                int indice2 = 1;
                string datoapresenza = string.Empty;
                if (presenza.Valore != 0)
                {
                    if (presenza.Valore >= 10)
                        datoapresenza = presenza.Valore.ToString("##.#");
                    else
                        datoapresenza = presenza.Valore.ToString("#.##");
                    // Employees flagged for attendance only show "P" in place of the hours.
                    if (DipendenteCorrente.Rapportolavorovarianti.swSoloPresenza != null && ((bool)DipendenteCorrente.Rapportolavorovarianti.swSoloPresenza)) datoapresenza = "P";
                    datitampone.GetType().GetProperty("RigoPresenza" + indice2.ToString("0") + "_" + giorno.ToString("00")).SetValue(datitampone, datoapresenza);
                    indice2++;
                }
                decimal straordinari = 0;
                foreach (PresenzeGestioneCodici com in presenza.PresenzeGestioneCodici)
                {
                    if (com.CodicePresenza != null)
                    {
                        if (com.CodicePresenza.swStampaLibroUnico == true)
                        {
                            // Overtime codes, Tipo 21, are not placed one by one. They are added
                            // together and printed once per day as STR after the other codes.
                            if (com.CodicePresenza.Tipo == 21)
                                straordinari += FunzioniNumeriche.IsNullOrZero(com.Valore) ? 0 : (decimal)com.Valore;
                            else
                            {
                                // Codes entered in hours never use row 1, which is kept for the
                                // attendance value even when that value is zero.
                                if (com.CodicePresenza.swInputOre == true && indice2 == 1) indice2++;
                                // Only four rows exist per day. Any extra code is reported to the
                                // user and left off the grid, and bridator legend entry is skipped too.
                                if (indice2 > 4)
                                {
                                    MessageBox.Show("Attenzione non c'è la capienza per esporre il codice presenza " + com.CodicePresenza.Codice + ", per il dipendente " + DipendenteCorrente.Nome + " per il giorno " + presenza.Data.ToShortDateString(), InfoGlobali.TitoloMessaggio, MessageBoxButton.OK);
                                }
                                else
                                {
                                    datitampone.GetType().GetProperty("RigoPresenza" + indice2.ToString("0") + "_" + giorno.ToString("00")).SetValue(datitampone, com.CodicePresenza.Codice);
                                    if (com.CodicePresenza.swInputOre)
                                    {
                                        if (com.Valore >= divisoreore)
                                            datoapresenza = ((decimal)com.Valore).ToString("##.#");
                                        else
                                        {
                                            datoapresenza = FunzioniNumeriche.ToDecimal(com.Valore).ToString("#.##");
                                        }
                                        datitampone.GetType().GetProperty("OrePresenza" + indice2.ToString("0") + "_" + giorno.ToString("00")).SetValue(datitampone, datoapresenza.ToString());
                                    }
                                    indice2++;
                                    // Each code goes into the legend only once, in order of first
                                    // use, compared by reference.
                                    if (ListaPresenzeCodiciRif.IndexOf(com.CodicePresenza) == -1)
                                        ListaPresenzeCodiciRif.Add(com.CodicePresenza);
                                }
                            }
                        }
                    }
                }
                if (straordinari != 0)
                {
                    // STR also skips row 1, like other hour-based codes.
                    if (indice2 == 1) indice2++;
                    // A synthetic STR code with Id 9999 is added to the shared ListaPresenzecodici
                    // if it is missing. It then persists for later payslips and is reused through
                    // this same lookup.
                    var codicestraordinari = ListaPresenzecodici.FirstOrDefault(x => x.Codice == "STR" && x.Id == 9999);
                    if (codicestraordinari == null)
                    {
                        codicestraordinari = new Presenzecodici { Id = 9999, Codice = "STR", Descrizione = "STRAORDINARIO" };
                        ListaPresenzecodici.Add(codicestraordinari);
                    }
                    if (indice2 > 4)
                    {
                        MessageBox.Show("Attenzione non c'è la capienza per esporre il codice presenza di straordinario, per il dipendente " + DipendenteCorrente.Nome + " per il giorno " + presenza.Data.ToShortDateString(), InfoGlobali.TitoloMessaggio, MessageBoxButton.OK);
                    }
                    else
                    {
                        datitampone.GetType().GetProperty("RigoPresenza" + indice2.ToString("0") + "_" + giorno.ToString("00")).SetValue(datitampone, "STR");
                        if (straordinari >= 10)
                            datoapresenza = straordinari.ToString("##.#");
                        else
                        {
                            // Overtime below one hour uses "0.00" so a leading zero is printed.
                            // For example, 0.5 prints as "0.50", not ".5".
                            if (straordinari < 1)
                                datoapresenza = straordinari.ToString("0.00");
                            else
                                datoapresenza = straordinari.ToString("#.##");
                        }
                        datitampone.GetType().GetProperty("OrePresenza" + indice2.ToString("0") + "_" + giorno.ToString("00")).SetValue(datitampone, datoapresenza);
                        indice2++;
                        if (ListaPresenzeCodiciRif.IndexOf(codicestraordinari) == -1)
                            ListaPresenzeCodiciRif.Add(codicestraordinari);
                    }
                }
            }
            // The legend fills two rows of "CODE=Description" entries joined by commas. An entry
            // that would push a row past 120 characters goes to the next row. A third row is never
            // written: the user is warned and the rest of the legend is dropped.
            if (ListaPresenzeCodiciRif.Count() != 0)
            {
                int indice3 = 1;
                foreach (var com in ListaPresenzeCodiciRif)
                {
                    string legenda = com.Codice + "=" + com.Descrizione;
                    object olddato = datitampone.GetType().GetProperty("Legenda" + indice3.ToString("0")).GetValue(datitampone);
                    string dato = string.Empty;
                    if (olddato != null)
                        dato = olddato.ToString();
                    if (legenda.Length + dato.Length + 1 > 120)
                    {
                        indice3++;
                        dato = string.Empty;
                    }
                    if (string.IsNullOrEmpty(dato))
                        dato = legenda;
                    else
                        dato = dato + "," + legenda;
                    if (indice3 > 2)
                    {
                        MessageBox.Show("Attenzione non c'è la capienza per esporre la legenda dei codice presenza, per il dipendente " + DipendenteCorrente.Nome, InfoGlobali.TitoloMessaggio, MessageBoxButton.OK);
                        break;
                    }
                    datitampone.GetType().GetProperty("Legenda" + indice3.ToString("0")).SetValue(datitampone, dato);
                }
            }
            // Each page holds 21 body lines, Tipo01 to Tipo21 and so on. When a 22nd line is
            // reached, numerorighi moves past the 21 printed lines and the method calls itself to
            // build the next page. For example, 30 lines give page 1 with lines 0 to 20 and page 2
            // with lines 21 to 29.
            int h = 0;
            bool messaggioimpaginato = false;
            for (int i = numerorighi; i < listacorpo.Count(); i++)
            {
                h++;
                if (h > 21)
                {
                    numerorighi += h - 1;
                    PreparaAnteprima(listacedolinotampone, false);
                    messaggioimpaginato = true;
                    // The recursive call raised numeropagina for bridator own page, so it is lowered
                    // back. The rest of this call, such as the stamp lookup, then uses this page's
                    // number.
                    numeropagina--;
                    break;
                }
                var riga = listacorpo[i];
                if (riga.Voce != null)
                {
                    datitampone.GetType().GetProperty("Tipo" + h.ToString("00")).SetValue(datitampone, riga.Voce.TipoVoceAutomatica);
                    datitampone.GetType().GetProperty("Codice" + h.ToString("00")).SetValue(datitampone, riga.Voce.Codice);
                    if (riga.Voce.TipoCompetenza == "C")
                        datitampone.GetType().GetProperty("Competenza" + h.ToString("00")).SetValue(datitampone, ConvertiValoreZero(riga.Prodotto));
                    if (riga.Voce.TipoCompetenza == "T")
                        datitampone.GetType().GetProperty("Trattenuta" + h.ToString("00")).SetValue(datitampone, ConvertiValoreZero(riga.Prodotto));
                }
                datitampone.GetType().GetProperty("Descrizione" + h.ToString("00")).SetValue(datitampone, riga.DescrizioneVisibile);
                // When a line has a remaining accrual, it is shown in place of the base and
                // multiplier. Item 5 with line type "A" is the exception and always shows base and
                // multiplier.
                if (riga.ResiduoRateo != null && (!(riga.Tipo == "A" && riga.Voce != null && riga.Voce.Codice == 5)))//bacioprovvisorio per ferie goduti al posto di residui (CTM 221='A') 
                {
                    datitampone.GetType().GetProperty("DatoBase" + h.ToString("00")).SetValue(datitampone, ConvertiValoreZero(riga.ResiduoRateo));
                }
                else
                {
                    datitampone.GetType().GetProperty("DatoBase" + h.ToString("00")).SetValue(datitampone, ConvertiValoreZero(riga.DatoBase)); ;
                    datitampone.GetType().GetProperty("Moltiplicatore" + h.ToString("00")).SetValue(datitampone, ConvertiValoreZero(riga.Moltiplicatore));
                }
            }
            datitampone.RedditoAnf = CedolinoCorrente.RedditoAnf;
            datitampone.NucleoAnf = CedolinoCorrente.NucleoAnf == null ? null : (decimal?)CedolinoCorrente.NucleoAnf;
            datitampone.GiorniAssegni = CedolinoCorrente.GiorniAnf == null ? null : (decimal?)CedolinoCorrente.GiorniAnf;
            datitampone.AnfCorrenti = ConvertiValoreZero(CedolinoCorrente.Piede.AnfCorrente);
            datitampone.TabellaAnf = CedolinoCorrente.TabellaAssegni;
            datitampone.AnfArretrati = ConvertiValoreZero(CedolinoCorrente.Piede.AnfArretrati);
            datitampone.AnfRecuperi = ConvertiValoreZero(CedolinoCorrente.Piede.AnfRecupero);
            datitampone.AnfTotale = FunzioniNumeriche.AggiungiValore(CedolinoCorrente.Piede.AnfCorrente, CedolinoCorrente.Piede.AnfArretrati);
            // The family allowance block is printed only when current, arrears or recovery is
            // non-zero. Otherwise every allowance field is cleared, including income and
            // household.
            if (FunzioniNumeriche.IsNullOrZero(datitampone.AnfCorrenti) && FunzioniNumeriche.IsNullOrZero(datitampone.AnfArretrati) && FunzioniNumeriche.IsNullOrZero(datitampone.AnfRecuperi))
            {
                datitampone.RedditoAnf = null;
                datitampone.NucleoAnf = null;
                datitampone.GiorniAssegni = null;
                datitampone.AnfCorrenti = null;
                datitampone.TabellaAnf = string.Empty;
                datitampone.AnfArretrati = null;
                datitampone.AnfRecuperi = null;
                datitampone.AnfTotale = null;
            }
            datitampone.CedolinoLogoInail = CedolinoLogoInail;
            // The numbering stamp is matched by payslip type, employment record, numbering type,
            // payslip id and the current page. Each page therefore finds bridator own number.
            if (!string.IsNullOrEmpty(CedolinoTipoNumerazione) && CedolinoCorrente.CedoliniNumerazione != null)
            {
                var vidimazione = CedolinoCorrente.CedoliniNumerazione.FirstOrDefault(z => z.IdCedoliniTipi == CedolinoCorrente.IdCedoliniTipi &&
                z.IdRapportiLavoroVarianti == CedolinoCorrente.IdRapportoLavoroVarianti && z.Tipo == CedolinoTipoNumerazione && z.IdCedolini == CedolinoCorrente.Id && z.Pagina == numeropagina);
                if (vidimazione != null)
                {
                    datitampone.VidimazioneNumero = vidimazione.Numero;
                    datitampone.VidimazioneDataOra = vidimazione.DataOra;                    
                }
            }
            datitampone.VidimazioneNRAutorizzazione = CedolinoCorrente.VidimazioneNRAutorizzazione;
            if((AttivitaCorrente.swNoStStudioCedolino == null || (bool)AttivitaCorrente.swNoStStudioCedolino == false) && !string.IsNullOrEmpty(RagionprineVaneStudio))
                datitampone.IntestazioneStudio = "Elaborato da :" + RagionprineVaneStudio;
            // Every page except the last shows "SEGUE---->". Contributions, tax and the closing
            // messages are filled only on the last page. That is the call that did not need to
            // continue onto another page.
            if (messaggioimpaginato)
                datitampone.Messaggio = "SEGUE---->";
            else
            {
                datitampone.TotaleContributi = null;
                foreach (var cedoente in CedolinoCorrente.Enti)
                {
                    var enteproduttivo = ListaRitenuteEnti.FirstOrDefault(x => x.Id == cedoente.IdEnte);
                    if (enteproduttivo != null)
                    {
                        if (!FunzioniNumeriche.IsNullOrZero(cedoente.Imponibile1) || !FunzioniNumeriche.IsNullOrZero(cedoente.ContributoDipendente1))
                        {
                            // Entities with a table entry are placed in slots 2 to 6 by
                            // NumeroImponibile1. Amounts for the same slot add up to a combined
                            // deduction, while the taxable amount is overwritten by the last
                            // entity.
                            if (enteproduttivo.NumeroImponibile1 > 1 && enteproduttivo.NumeroImponibile1 <= 6)
                            {
                                datitampone.GetType().GetProperty("DescrizioneEnte" + enteproduttivo.NumeroImponibile1.ToString("0")).SetValue(datitampone, enteproduttivo.Descrizione);
                                datitampone.GetType().GetProperty("ImponibilprineVane" + enteproduttivo.NumeroImponibile1.ToString("0")).SetValue(datitampone, ConvertiValoreZero(cedoente.Imponibile1));
                                decimal? ritenutprinevani = (decimal?)datitampone.GetType().GetProperty("RitenutprineVani" + enteproduttivo.NumeroImponibile1.ToString("0")).GetValue(datitampone);
                                ritenutprinevani = FunzioniNumeriche.AggiungiValore(ritenutprinevani, cedoente.ContributoDipendente1);
                                datitampone.GetType().GetProperty("RitenutprineVani" + enteproduttivo.NumeroImponibile1.ToString("0")).SetValue(datitampone, ConvertiValoreZero(ritenutprinevani));
                                datitampone.TotaleContributi = FunzioniNumeriche.AggiungiValore(datitampone.TotaleContributi, cedoente.ContributoDipendente1);
                            }
                        }
                        if (!FunzioniNumeriche.IsNullOrZero(cedoente.Imponibile2) || !FunzioniNumeriche.IsNullOrZero(cedoente.ContributoDipendente2))
                            if (enteproduttivo.NumeroImponibile2 != null && enteproduttivo.NumeroImponibile2 > 1 && enteproduttivo.NumeroImponibile2 <= 6)
                            {
                                // Description and taxable amount are written to slot
                                // NumeroImponibile1, while the deduction goes to slot
                                // NumeroImponibile2.
                                datitampone.GetType().GetProperty("DescrizioneEnte" + enteproduttivo.NumeroImponibile1.ToString("0")).SetValue(datitampone, enteproduttivo.Descrizione);
                                datitampone.GetType().GetProperty("ImponibilprineVane" + enteproduttivo.NumeroImponibile1.ToString("0")).SetValue(datitampone, ConvertiValoreZero(cedoente.Imponibile2));
                                decimal? ritenutprinevani = (decimal?)datitampone.GetType().GetProperty("RitenutprineVani" + enteproduttivo.NumeroImponibile2.Value.ToString("0")).GetValue(datitampone);
                                ritenutprinevani = FunzioniNumeriche.AggiungiValore(ritenutprinevani, cedoente.ContributoDipendente2);
                                datitampone.GetType().GetProperty("RitenutprineVani" + enteproduttivo.NumeroImponibile2.Value.ToString("0")).SetValue(datitampone, ConvertiValoreZero(ritenutprinevani));
                                datitampone.TotaleContributi = FunzioniNumeriche.AggiungiValore(datitampone.TotaleContributi, cedoente.ContributoDipendente2);
                            }
                    }
                    else
                    {
                        switch (cedoente.Tipo)
                        {
                            // Without a table entry, the entity's Tipo decides the slot. "I" uses
                            // slot 1 and also slot 3 when bridator second contribution is non-zero.
                            case "I":
                                datitampone.ImponibilprineVane1 = ConvertiValoreZero(cedoente.Imponibile1);
                                datitampone.RitenutprineVani1 = ConvertiValoreZero(cedoente.ContributoDipendente1);
                                datitampone.TotaleContributi = FunzioniNumeriche.AggiungiValore(datitampone.TotaleContributi, cedoente.ContributoDipendente1);
                                if (!FunzioniNumeriche.IsNullOrZero(cedoente.ContributoDipendente2))
                                {
                                    datitampone.ImponibilprineVane3 = ConvertiValoreZero(cedoente.Imponibile2);
                                    datitampone.RitenutprineVani3 = ConvertiValoreZero(cedoente.ContributoDipendente2);
                                    datitampone.TotaleContributi = FunzioniNumeriche.AggiungiValore(datitampone.TotaleContributi, cedoente.ContributoDipendente2);
                                }
                                break;
                            case "E":
                            case "N":
                                // For "E" and "N", NumeroImponibile1 must have a value, or .Value
                                // throws.
                                byte nrimponibile = cedoente.NumeroImponibile1.Value;
                                string enterif = (cedoente.Tipo == "E") ? "CASSA EDILE" : "INAIL";
                                datitampone.GetType().GetProperty("DescrizioneEnte" + nrimponibile.ToString("0")).SetValue(datitampone, enterif);
                                datitampone.GetType().GetProperty("ImponibilprineVane" + nrimponibile.ToString("0")).SetValue(datitampone, ConvertiValoreZero(cedoente.Imponibile1));
                                datitampone.GetType().GetProperty("RitenutprineVani" + nrimponibile.ToString("0")).SetValue(datitampone, ConvertiValoreZero(cedoente.ContributoDipendente1));
                                datitampone.TotaleContributi = FunzioniNumeriche.AggiungiValore(datitampone.TotaleContributi, cedoente.ContributoDipendente1);
                                break;
                            case "S":
                                // For "S", the first and second taxable amounts go into slots 3
                                // and 4. A zero or missing taxable amount leaves bridator slot empty.
                                for (int i = 1; i < 3; i++)
                                {
                                    var imponibile = (decimal?)cedoente.GetType().GetProperty("Imponibile" + i.ToString("0")).GetValue(cedoente);
                                    var ritenuta = (decimal?)cedoente.GetType().GetProperty("ContributoDipendente" + i.ToString("0")).GetValue(cedoente);
                                    if (imponibile != null && imponibile != 0)
                                    {
                                        datitampone.GetType().GetProperty("DescrizioneEnte" + (i + 2).ToString("0")).SetValue(datitampone, "ENPALS");
                                        datitampone.GetType().GetProperty("ImponibilprineVane" + (i + 2).ToString("0")).SetValue(datitampone, ConvertiValoreZero(imponibile));
                                        datitampone.GetType().GetProperty("RitenutprineVani" + (i + 2).ToString("0")).SetValue(datitampone, ConvertiValoreZero(ritenuta));
                                        datitampone.TotaleContributi = FunzioniNumeriche.AggiungiValore(datitampone.TotaleContributi, ritenuta);
                                    }
                                }
                                break;
                        }
                    }
                }
                datitampone.ImponibileIvsAggiuntivo = ConvertiValoreZero(CedolinoCorrente.Piede.ImponibileIvsAggiuntivo);
                datitampone.RitenuteIvsAggiuntivo = ConvertiValoreZero(CedolinoCorrente.Piede.RitenuteIvsAggiuntivo);
                datitampone.TotaleContributi = FunzioniNumeriche.AggiungiValore(datitampone.TotaleContributi, CedolinoCorrente.Piede.RitenuteIvsAggiuntivo);
                datitampone.ImponibileFiscale = ConvertiValoreZero(CedolinoCorrente.Piede.ImponibileFiscale);
                datitampone.ImpostaLorda = ConvertiValoreZero(CedolinoCorrente.Piede.ImpostaLorda);
                datitampone.TotaleDetrazioni = ConvertiValoreZero(CedolinoCorrente.Piede.DetrazioniMese);
                datitampone.ConguaglioCredito = ConvertiValoreZero(CedolinoCorrente.Piede.ConguaglioCredito);
                datitampone.ImpostaNetta = ConvertiValoreZero(CedolinoCorrente.Piede.ImpostaNetta);
                datitampone.ImponibileFiscaleAnnuo = ConvertiValoreZero(CedolinoCorrente.Piede.ImponibileFiscaleAnno);
                datitampone.ImpostaLordaAnnua = ConvertiValoreZero(CedolinoCorrente.Piede.ImpostaLordaAnno);
                datitampone.TotaliDetrazioniAnnue = ConvertiValoreZero(CedolinoCorrente.Piede.DetrazioniAnno);
                datitampone.ImpostaNettaAnnua = ConvertiValoreZero(CedolinoCorrente.Piede.ImpostaNettaAnno);
                datitampone.ImpostaPagata = ConvertiValoreZero(CedolinoCorrente.Piede.ImpostaPagataAnno);
                datitampone.ImpostaArretrati = ConvertiValoreZero(CedolinoCorrente.Piede.RitenuteArretrati);
                datitampone.AliquotaArretrati = ConvertiValoreZero(CedolinoCorrente.Piede.AliquotaArretrati);
                datitampone.ImpostaAnticipi = ConvertiValoreZero(FunzioniNumeriche.AggiungiValore(CedolinoCorrente.Piede.RitenuteAnticipiTfr, CedolinoCorrente.Piede.RitenuteAccontiTfr));
                datitampone.AliquotaTfr = ConvertiValoreZero(CedolinoCorrente.Piede.AliquotaTfr);
                // Severance-pay withholding and the exit-incentive withholding are added together
                // into one field.
                datitampone.ImpostaSostitutivaPreavviso = FunzioniNumeriche.AggiungiValore(datitampone.ImpostaSostitutivaPreavviso, CedolinoCorrente.Piede.RitenutePreavviso);
                datitampone.ImpostaSostitutivaPreavviso = FunzioniNumeriche.AggiungiValore(datitampone.ImpostaSostitutivaPreavviso, CedolinoCorrente.Piede.RitenuteIncentivoEsodo);
                datitampone.ImpostaSostitutivaPreavviso = ConvertiValoreZero(datitampone.ImpostaSostitutivaPreavviso);
                datitampone.ImpostaSostitutivaPremi = ConvertiValoreZero(CedolinoCorrente.Piede.RitenutePremi);
                datitampone.ImpostaSostitutivaMance = ConvertiValoreZero(CedolinoCorrente.Piede.RitenuteMance);
                // Separate taxation totals arrears, notice, severance advances and payments on
                // account, bonuses, tips and exit incentive. The same amounts also appear
                // individually in the lines above.
                datitampone.TotaleImpostaSeparata = FunzioniNumeriche.AggiungiValore(CedolinoCorrente.Piede.RitenuteArretrati, CedolinoCorrente.Piede.RitenutePreavviso);
                datitampone.TotaleImpostaSeparata = FunzioniNumeriche.AggiungiValore(datitampone.TotaleImpostaSeparata, CedolinoCorrente.Piede.RitenuteAnticipiTfr);
                datitampone.TotaleImpostaSeparata = FunzioniNumeriche.AggiungiValore(datitampone.TotaleImpostaSeparata, CedolinoCorrente.Piede.RitenuteAccontiTfr);
                datitampone.TotaleImpostaSeparata = FunzioniNumeriche.AggiungiValore(datitampone.TotaleImpostaSeparata, CedolinoCorrente.Piede.RitenutePremi);
                datitampone.TotaleImpostaSeparata = FunzioniNumeriche.AggiungiValore(datitampone.TotaleImpostaSeparata, CedolinoCorrente.Piede.RitenuteMance);
                datitampone.TotaleImpostaSeparata = FunzioniNumeriche.AggiungiValore(datitampone.TotaleImpostaSeparata, CedolinoCorrente.Piede.RitenuteIncentivoEsodo);
                datitampone.TotaleImpostaSeparata = ConvertiValoreZero(datitampone.TotaleImpostaSeparata);
                datitampone.DetrazionePersonale = ConvertiValoreZero(CedolinoCorrente.Piede.DetrazionePersonale);
                datitampone.DetrazioneConiuge = ConvertiValoreZero(CedolinoCorrente.Piede.DetrazioneConiuge);
                datitampone.DetrazioneFigli = ConvertiValoreZero(CedolinoCorrente.Piede.DetrazioneFigli);
                datitampone.DetrazioneAltri = ConvertiValoreZero(CedolinoCorrente.Piede.DetrazioneAltre);
                datitampone.DetrazioneOneri = ConvertiValoreZero(CedolinoCorrente.Piede.DetrazioneOneri);
                datitampone.NomeSindacato = DipendenteCorrente.RapportoLavoro.NomeSindacato;
                datitampone.RitenuteSindacali = ConvertiValoreZero(CedolinoCorrente.Piede.RitenuteSindacali);
                datitampone.RitenutaAcconto = ConvertiValoreZero(CedolinoCorrente.Piede.RitenuteAcconto);
                datitampone.TotaleAltreRitenute = ConvertiValoreZero(FunzioniNumeriche.AggiungiValore(CedolinoCorrente.Piede.RitenuteSindacali, CedolinoCorrente.Piede.RitenuteAcconto));
                datitampone.TotaleTrattenute = ConvertiValoreZero(CedolinoCorrente.Piede.Trattenute);
                datitampone.TotaleCompetenze = ConvertiValoreZero(CedolinoCorrente.Piede.Competenze);
                datitampone.ArrotondamentoAttuale = ConvertiValoreZero(CedolinoCorrente.Piede.ArrotondamentoAttuale);
                datitampone.Netto = ConvertiValoreZero(CedolinoCorrente.Piede.Netto);
                datitampone.EmolumentiLordi = ConvertiValoreZero(CedolinoCorrente.Piede.CompetenzeLorde);
                datitampone.AccantonamentoAzienda = ConvertiValoreZero(CedolinoCorrente.Piede.AccantonamentoTfrAzienda);
                datitampone.AccantonamentoFondi = ConvertiValoreZero(CedolinoCorrente.Piede.AccantonamentoTfrFondo);
                datitampone.CreditoEstero = ConvertiValoreZero(CedolinoCorrente.Piede.CreditoEstero);
                if (!DipendenteCorrente.Anagrafica.RagionprineVane.ToUpper().Contains("RIASSUNTIVA"))
                {
                    datitampone.Messaggio = CedolinoCorrente.Messaggio;
                    bool comuneresidenza = true;
                    // Under licence "21", the residence line is printed only for studio 2, and
                    // only when the payslip message does not already contain "C.R. ".
                    if (InfoGlobali.LicenzaUso == "21" && AziendaCorrente.IdStudio == 2 && !string.IsNullOrEmpty(CedolinoCorrente.Messaggio) && CedolinoCorrente.Messaggio.Contains("C.R. "))
                        comuneresidenza = false;
                    if (InfoGlobali.LicenzaUso == "21" && AziendaCorrente.IdStudio != 2)
                        comuneresidenza = false;
                    if (comuneresidenza)
                    {
                        // Province and region are appended only when they are found with a
                        // non-zero Id. For example: "Comune di residenza: X (AB) - Regione: Y".
                        var comune = GestioneAnagrafica.DataAccess.RicercaComuneProvider.ListaComuniNascita.FirstOrDefault(x => x.CodiceCatastale == DipendenteCorrente.Anagrafica.ComuneLegale);
                        if (comune != null)
                        {
                            datitampone.Messaggio2 = "Comune di residenza: " + comune.Descrizione;
                            var provincia = GestioneAnagrafica.DataAccess.RicercaComuneProvider.ListaProvince.FirstOrDefault(x => x.Id == comune.IdProvincia);
                            if (provincia != null && provincia.Id != 0)
                                datitampone.Messaggio2 += " (" + provincia.CodiceAuto + ")";
                            var regione = provincia == null ? null : GestioneAnagrafica.DataAccess.RicercaComuneProvider.ListaRegioni.FirstOrDefault(x => x.Id == provincia.IdRegione);
                            if (regione != null && regione.Id != 0)
                                datitampone.Messaggio2 += " - Regione: " + regione.Descrizione;
                        }
                    }
                    if(InfoGlobali.LicenzaUso == "834" && InfoGlobali.DatabaseCorrente == "VELSAVIO" && AziendaCorrente.Codice == 996)
                    {
                        if (!string.IsNullOrEmpty(datitampone.Messaggio2)) datitampone.Messaggio2 += Environment.NewLine;
                        datitampone.Messaggio2 += "Si rinnova l'invito a consultare l'informativa generale whistleblowing sul sito www.calrefen.it";
                    }    
                }
            }
        }

    }

}

namespace CalcoloCedolini.VVModel
{
    using System;
    using System.Collections.Generic;
    using System.Linq;
    using System.Collections.ObjectModel;
    using System.Windows;
    using CalcoloCedolini.Model;
    using Libreria;
    using Main;
    using LibreriaPaghe;
    using System.ComponentModel;
    public partial class CalcoloCedoliniVVM : INotifyPropertyChanged
    {
        #region Funzioni Comuni
        private Decimal? ConvertiValoreZero(Decimal? valore)
        {
            // Zero becomes null, so the field shows as empty. Null stays null.
            if (valore == 0)
                return null;
            else
                return valore;
        }

        private int? ConvertiValoreZero(int? valore)
        {
            if (valore == 0)
                return null;
            else
                return valore;
        }

        internal void StampaCedolino()
        {
            ListaCedoliniStampa = new ObservableCollection<CedolinoTampone>();
            // Body lines are renumbered from 1 in their current order before the preview is built.
            int i = 1;
            foreach (var v in CedolinoCorrente.Vocicorpo)
            {
                v.Ordine = i; i++;
            }
            PreparaAnteprima(ListaCedoliniStampa, true);
            List<Main.ParametriReport> listaParametri = new List<Main.ParametriReport>();
            Main.ParametriReport licenza = new Main.ParametriReport();
            licenza.Nome = "LicenzaUso";
            licenza.Valore = InfoGlobali.LicenzaUso;
            listaParametri.Add(licenza);
            ElsatixRepo mr = new ElsatixRepo("CalcoloCedolini", ListaCedoliniStampa, "Cedolino.rdlc", listaParametri);
            mr.ShowDialog();
        }

        public void CancellaCedolino()
        {
            // Id 0 means the statement was never saved, so nothing is deleted, but the navigation
            // below still runs.
            if (CedolinoCorrente.Id != 0)
            {
                // A certified statement (certification number set and not 0) needs an extra
                // confirmation on top of the normal one. Both default to No.
                if (CedolinoCorrente.VidimazioneNumero != null && CedolinoCorrente.VidimazioneNumero != 0)
                {
                    MessageBoxResult c = MessageBox.Show("Questo cedolino risulta vidimato. Confermi la cancellazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No);
                    if (c == MessageBoxResult.No)
                        return;
                }
                MessageBoxResult a = MessageBox.Show("Confermi la cancellazione del cedolino?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No);
                if (a == MessageBoxResult.No)
                    return;

                provider.CancellaCedolino(CedolinoCorrente);
            }
            // A sequence code longer than one character means single-statement mode, which exits
            // the page. Otherwise the flow moves on to the next employee.
            if (TipoSequenza.Length > 1)
                EsciPageCalcolo();
            else
                DipendenteSuccessivo();
        }


        private void veditempo(string tipo, ref long time)
        {
            TimeSpan ts = new TimeSpan(DateTime.Now.Ticks - time);
            String elapsedTime = String.Format("{0:00}:{1:00}:{2:00}.{3:00}", ts.Hours, ts.Minutes, ts.Seconds, ts.Milliseconds / 10);
            Console.WriteLine(tipo + elapsedTime);
            // The reference time is reset, so each call reports the time since the previous call.
            time = DateTime.Now.Ticks;
        }

        internal void LasciaCedolino()
        {
            // Only type "O" statements copy their attendance back before saving.
            if (CedolinitipiCorrente.Tipo == "O")
                AggiornaPresenzeCedolino();
            provider.SalvaDati(DipendenteCorrente, CedolinoCorrente, ListaPresenzeCedolino);
            if (TipoSequenza.Length > 1)
                EsciPageCalcolo();
            else
                DipendenteSuccessivo();
        }

        #endregion

        #region DMAG
        public void FocusCedoliniDmag()
        {
            UCCalcoloCedoliniDmag ucc = ((object)FrameCalcolo.Children[(FrameCalcolo.Children.Count - 1)] as UCCalcoloCedoliniDmag);
            ucc.txtGiorni.Focus();
        }

        public void RetribuzioneCedoliniDmag()
        {
            // A retribution already entered is never overwritten. Nothing is computed without a
            // footer.
            if (CedolinoCorrente.Piede != null && CedolinoDmagCorrente.Retribuzione.IsNullOrZero())
            {
                if (!swCedolinoDmagPartTime)
                {
                    // Full time: the statement's social taxable pay is split by days, giving a
                    // per-day amount times the days in this municipality, rounded to whole units.
                    // For example, 2000 over 20 days with 5 days here gives 500.
                    if (!CedolinoDmagCorrente.GiorniLavorati.IsNullOrZero() && !CedolinoCorrente.Piede.ImponibilprineVane.IsNullOrZero())
                        CedolinoDmagCorrente.Retribuzione = Math.Round(CedolinoCorrente.Piede.ImponibilprineVane.Value / CedolinoCorrente.GiorniLavorati.Value * CedolinoDmagCorrente.GiorniLavorati, 0);
                }
                else
                {
                    // Part time: the same split is done by hours instead of days.
                    if (!CedolinoDmagCorrente.OreLavorate.IsNullOrZero() && !CedolinoCorrente.Piede.ImponibilprineVane.IsNullOrZero())
                        CedolinoDmagCorrente.Retribuzione = Math.Round(CedolinoCorrente.Piede.ImponibilprineVane.Value / CedolinoCorrente.OreLavorate.Value * CedolinoDmagCorrente.OreLavorate.Value, 0);
                }

            }
        }

        public void AggiungiCedoliniDmag()
        {
            bool swOk = true;
            if (CedolinoDmagCorrente.GiorniLavorati.IsNullOrZero())
            {
                MessageBox.Show("Attenzione bisogna inserire i giorni lavorati.", InfoGlobali.TitoloMessaggio);
                swOk = false;
            }
            if (String.IsNullOrEmpty(CedolinoDmagCorrente.Comune))
            {
                MessageBox.Show("Attenzione bisogna inserire il comune.", InfoGlobali.TitoloMessaggio);
                swOk = false;
            }
            // Both messages are shown before returning, so the user sees every missing field at
            // once.
            if (!swOk)
            {
                FocusCedoliniDmag();
                return;
            }
            // A clone is stored, so the edit buffer can be reset without changing the saved line.
            Cedolinidmag clone = (CedolinoDmagCorrente.Clone() as Cedolinidmag);
            if (CedolinoCorrente.CedoliniDmag.Count() > 0)
            {
                // An earlier line for the same municipality is removed before the total is
                // checked, so re-entering a municipality replaces it instead of being counted
                // twice. Lines linked to a single-referent entity are kept, however.
                Cedolinidmag c = CedolinoCorrente.CedoliniDmag.FirstOrDefault(z => z.Comune == CedolinoDmagCorrente.Comune);
                if (c != null && !c.IdAziendeEntiReferenteUnico.HasValue)
                    CedolinoCorrente.CedoliniDmag.Remove(c);
            }
            Decimal giornilav = clone.GiorniLavorati;
            if (CedolinoCorrente.CedoliniDmag != null)
                giornilav += CedolinoCorrente.CedoliniDmag.Sum(z => z.GiorniLavorati);
            // The days over all municipalities may not exceed the days worked on the statement. If
            // they would, the new line is not added.
            if(giornilav > CedolinoCorrente.GiorniLavorati)
            {
                MessageBox.Show("Attenzione la somma delle giornate non può essere maggiori di quelle lavorate.", InfoGlobali.TitoloMessaggio);
                return;
            }
            CedolinoCorrente.CedoliniDmag.Add(clone);
            CedolinoDmagCorrente = new Cedolinidmag();
            FocusCedoliniDmag();
        }

        private bool CanRimuoviCedoliniDmag()
        {
            if (CedolinoDmagCorrente == null)
                return false;
            return true;
        }

        private void RimuoviCedoliniDmag()
        {
            CedolinoCorrente.CedoliniDmag.Remove(CedolinoDmagCorrente);
            CedolinoDmagCorrente = new Cedolinidmag();
            FocusCedoliniDmag();
        }

        #endregion

        #region Cambio Tipo Elaborazione

        internal void CambiaTipoElaborazione()
        {
            if (this.ListaCedolini == null || ListaCedolini.Count == 0)
                return;
            WPFCambiaTipoElaborazione wpfcte = new WPFCambiaTipoElaborazione(this);
            wpfcte.WindowStartupLocation = WindowStartupLocation.CenterScreen;
            wpfcte.ShowDialog();
            // The dialog leaves CedoliniTipiCambio null when no type is chosen. In that case no
            // statement is changed, but the list is still reloaded.
            if (CedoliniTipiCambio != null)
            {
                foreach (Cedolini c in ListaCedolini)
                {
                    provider.CambiaTipoElaborazione(c.Id, CedoliniTipiCambio.Id);
                }
            }
            CaricaCedolini();
        }


        public void CalcolaVociCollegateCollaboratori()
        {
            if (CedolinitipiCorrente.Tipo != "O")
                return;
            PresenzeVVM.ListaTotali = new ObservableCollection<global::Presenze.Model.PresenzeTotali>();
            CalcolaVociCollegate();

        }

        #endregion

        #region Prospetto TFR

        public void CaricaProspettoTFR()
        {
            if (CedolinoCorrente.DatiTfr == null)
                return;
            ProspettoTFRCorrente = CreaProspettoTFR(AziendaCorrente.RagionprineVane, DipendenteCorrente, CedolinoCorrente);
        }

        /// <summary>
        /// The severance statement of a slip whose DatiTfr is loaded; 167_ProspettiTFR prints it too.
        /// </summary>
        public static Prospettitfr CreaProspettoTFR(string ragionesocialeazienda, Dipendenti DipendenteCorrente, Cedolini CedolinoCorrente)
        {
            var ProspettoTFRCorrente = new Prospettitfr();
            ProspettoTFRCorrente.RagionprineVaneAzienda = ragionesocialeazienda;
            ProspettoTFRCorrente.RagionprineVaneDipendente = DipendenteCorrente.Anagrafica.RagionprineVane;
            ProspettoTFRCorrente.DataAssunzione = DipendenteCorrente.DataAssunzione;
            ProspettoTFRCorrente.DataLicenziamento = DipendenteCorrente.DataLicenziamento;
            ProspettoTFRCorrente.MesiTotali = CedolinoCorrente.DatiTfr.MesiTotali;
            ProspettoTFRCorrente.Mesi2000Totali = CedolinoCorrente.DatiTfr.Mesi2000Totali;
            ProspettoTFRCorrente.Mesi2000TempoParziale = CedolinoCorrente.DatiTfr.Mesi2000TempoParziale;
            ProspettoTFRCorrente.Mesi2000Totali = CedolinoCorrente.DatiTfr.Mesi2000Totali;
            ProspettoTFRCorrente.Mesi2001Totali = CedolinoCorrente.DatiTfr.Mesi2001Totali;
            ProspettoTFRCorrente.Mesi2001TempoParziale = CedolinoCorrente.DatiTfr.Mesi2001TempoParziale;
            ProspettoTFRCorrente.Mesi2001Totali = CedolinoCorrente.DatiTfr.Mesi2001Totali;
            ProspettoTFRCorrente.RedditoRiferimento = CedolinoCorrente.DatiTfr.RedditoRiferimento;

            ProspettoTFRCorrente.AliquotaTFR = CedolinoCorrente.Piede.AliquotaTfr;
            ProspettoTFRCorrente.Accantonamento2000 = CedolinoCorrente.DatiTfr.Accantonamento2000;
            ProspettoTFRCorrente.AccantonamentoTotale = CedolinoCorrente.DatiTfr.AccantonamentoAnnoPrecedente;
            // The total starts from the previous year's accrual plus the previous year's advances.
            // The post-2001 share is whatever remains above the pre-2001 accrual.
            ProspettoTFRCorrente.AccantonamentoTotale = ProspettoTFRCorrente.AccantonamentoTotale.AggiungiValore(CedolinoCorrente.DatiTfr.AnticipiAnnoPrecedente);
            ProspettoTFRCorrente.Accantonamento2001 = ProspettoTFRCorrente.AccantonamentoTotale.SottraiValore(ProspettoTFRCorrente.Accantonamento2000);
            ProspettoTFRCorrente.AccantonamentoCorrente = CedolinoCorrente.DatiTfr.AccantonamentoAnnoCorrente;
            ProspettoTFRCorrente.AccantonamentoCorrente = ProspettoTFRCorrente.AccantonamentoCorrente.SottraiValore(CedolinoCorrente.DatiTfr.ContributoIvsFondo);
            ProspettoTFRCorrente.RivalutazioneTotaleNetta = CedolinoCorrente.DatiTfr.RivalutazioneTotaleNetta;
            ProspettoTFRCorrente.RivalutazioneNetta = CedolinoCorrente.DatiTfr.RivalutazioneAnnoNetta;
            ProspettoTFRCorrente.AccantonamentoFondi2000 = DipendenteCorrente.RapportoLavoro.AccantonamentoFondi2000;
            ProspettoTFRCorrente.AccantonamentoFondiTotale = CedolinoCorrente.DatiTfr.FondiAnnoPrecedente.AggiungiValore(CedolinoCorrente.DatiTfr.AccantonamentoNettoFondo);
            ProspettoTFRCorrente.AccantonamentoFondi2001 = ProspettoTFRCorrente.AccantonamentoFondiTotale.SottraiValore(ProspettoTFRCorrente.AccantonamentoFondi2000);

            ProspettoTFRCorrente.Accantonamento2001 = ProspettoTFRCorrente.Accantonamento2001.AggiungiValore(ProspettoTFRCorrente.AccantonamentoFondi2000);
            ProspettoTFRCorrente.Accantonamento2001 = ProspettoTFRCorrente.Accantonamento2001.AggiungiValore(ProspettoTFRCorrente.AccantonamentoFondi2001);

            ProspettoTFRCorrente.AccantonamentoTotale = ProspettoTFRCorrente.AccantonamentoTotale.AggiungiValore(ProspettoTFRCorrente.AccantonamentoFondiTotale);
            ProspettoTFRCorrente.AccantonamentoTotale = ProspettoTFRCorrente.AccantonamentoTotale.SottraiValore(CedolinoCorrente.DatiTfr.AccantonamentoNettoFondo);
            ProspettoTFRCorrente.Accantonamento2001 = ProspettoTFRCorrente.Accantonamento2001.SottraiValore(CedolinoCorrente.DatiTfr.AccantonamentoNettoFondo);
            ProspettoTFRCorrente.Imponibile2000 = CedolinoCorrente.DatiTfr.Imponibile2000 - ProspettoTFRCorrente.AccantonamentoFondi2000.ToDecimal();
            ProspettoTFRCorrente.Imponibile2001 = CedolinoCorrente.DatiTfr.Imponibile2001 + ProspettoTFRCorrente.AccantonamentoFondi2000.ToDecimal();
            ProspettoTFRCorrente.ImponibileTotale = CedolinoCorrente.DatiTfr.ImponibileTotale;
            ProspettoTFRCorrente.Abbattimento = CedolinoCorrente.DatiTfr.Abbattimento;
            ProspettoTFRCorrente.Detrazioni = CedolinoCorrente.DatiTfr.Detrazione;
            ProspettoTFRCorrente.DetrazioniStagionali = CedolinoCorrente.DatiTfr.DetrazioneStagionali;
            ProspettoTFRCorrente.ImpostaDovuta = CedolinoCorrente.Piede.RitenuteSaldoTfr;
            ProspettoTFRCorrente.ImpostaDovuta = ProspettoTFRCorrente.ImpostaDovuta.AggiungiValore(CedolinoCorrente.DatiTfr.RitenuteAnticipiAnnoPrecedente);
            ProspettoTFRCorrente.ImpostaDovuta = ProspettoTFRCorrente.ImpostaDovuta.AggiungiValore(CedolinoCorrente.DatiTfr.RitenuteAnticipiAnnoCorrente);
            ProspettoTFRCorrente.ImpostaCorrente = CedolinoCorrente.Piede.RitenuteSaldoTfr.AggiungiValore(CedolinoCorrente.Piede.RitenuteAnticipiTfr);
            ProspettoTFRCorrente.ImpostaCorrente = ProspettoTFRCorrente.ImpostaCorrente.AggiungiValore(CedolinoCorrente.Piede.RitenuteAccontiTfr);
            // The tax withheld now is the tax due (balance plus previous and current advances)
            // minus the tax of this statement.
            ProspettoTFRCorrente.ImpostaTrattenuta = ProspettoTFRCorrente.ImpostaDovuta.SottraiValore(ProspettoTFRCorrente.ImpostaCorrente);
            ProspettoTFRCorrente.AnticipiAnnoPrecedente = CedolinoCorrente.DatiTfr.AnticipiAnnoPrecedente;
            ProspettoTFRCorrente.AnticipiAnnoCorrente = CedolinoCorrente.DatiTfr.AnticipiAnnoCorrente;
            ProspettoTFRCorrente.Anticipazione = CedolinoCorrente.DatiTfr.Anticipazioni.AggiungiValore(CedolinoCorrente.DatiTfr.Acconti);
            ProspettoTFRCorrente.TotaleAnticipiPrecedente = ProspettoTFRCorrente.AnticipiAnnoPrecedente.AggiungiValore(ProspettoTFRCorrente.AnticipiAnnoCorrente);
            // The net severance starts from the stored TfrNetto and adds the accruals and
            // revaluation. It then takes off this statement's tax, the advances and the fund
            // accruals.
            ProspettoTFRCorrente.TfrNetto = ProspettoTFRCorrente.TfrNetto.AggiungiValore(ProspettoTFRCorrente.AccantonamentoTotale);
            ProspettoTFRCorrente.TfrNetto = ProspettoTFRCorrente.TfrNetto.AggiungiValore(ProspettoTFRCorrente.AccantonamentoCorrente);
            ProspettoTFRCorrente.TfrNetto = ProspettoTFRCorrente.TfrNetto.AggiungiValore(ProspettoTFRCorrente.RivalutazioneNetta);
            ProspettoTFRCorrente.TfrNetto = ProspettoTFRCorrente.TfrNetto.SottraiValore(ProspettoTFRCorrente.ImpostaCorrente);
            ProspettoTFRCorrente.TfrNetto = ProspettoTFRCorrente.TfrNetto.SottraiValore(ProspettoTFRCorrente.AnticipiAnnoPrecedente);
            ProspettoTFRCorrente.TfrNetto = ProspettoTFRCorrente.TfrNetto.SottraiValore(ProspettoTFRCorrente.AnticipiAnnoCorrente);
            ProspettoTFRCorrente.TfrNetto = ProspettoTFRCorrente.TfrNetto.SottraiValore(ProspettoTFRCorrente.AccantonamentoFondiTotale);

            return ProspettoTFRCorrente;
        }

        private void StampaProspettoTFR()
        {
            ObservableCollection<Prospettitfr> prospetto = new ObservableCollection<Prospettitfr>();
            prospetto.Add(ProspettoTFRCorrente);
            ElsatixXPS wpfdxps = null;
            // Statements carrying advances print with the advance layout. All others print the
            // standard statement layout.
            if (CedolinoCorrente.DatiTfr != null && !CedolinoCorrente.DatiTfr.Anticipazioni.IsNullOrZero())
                wpfdxps = new ElsatixXPS(prospetto, new UCCalcoloCedoliniStampaAnticipoTFR());
            else
                wpfdxps = new ElsatixXPS(prospetto, new UCCalcoloCedoliniStampaProspettoTFR());
            wpfdxps.ShowDialog();
        }
        #endregion

        #region Contributo CassaEdile

        private bool CanCalcoloContributoLicenziamento()
        {
            if (DipendenteCorrente == null)
                return false;
            return !DipendenteCorrente.DataLicenziamento.IsNullOrZero();
        }

        private void CalcoloContributoLicenziamento()
        {
            // Recalculating overwrites an existing contribution, so it needs confirmation first.
            // The default answer is No.
            if (!CedolinoCorrente.ContributoLicenziamento.IsNullOrZero())
            {
                if (MessageBox.Show("Contributo già presente. Confermi il calcolo?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
                    return;
            }
            DateTime datainizio = DipendenteCorrente.DataAssunzione;
            DateTime datafine = DipendenteCorrente.DataLicenziamento.Value;
            // A seniority date earlier than the hire date replaces it as the start of the count. A
            // later one is ignored.
            if (!DipendenteCorrente.RapportoLavoro.DataAnzianita.IsNullOrZero() && DipendenteCorrente.RapportoLavoro.DataAnzianita < DipendenteCorrente.DataAssunzione)
                datainizio = DipendenteCorrente.RapportoLavoro.DataAnzianita.Value;
            // Months are counted inclusively from the start month to the current processing month
            // (MeseCorrente/AnnoCorrente), not to the dismissal month. March 2020 to February 2021
            // gives 2-3+12+1 = 12.
            int mesi = MeseCorrente - datainizio.Month;
            mesi = mesi + ((AnnoCorrente - datainizio.Year) * 12) + 1;
            DateTime pDateInizioMese = new DateTime(datainizio.Year, datainizio.Month, 1);
            DateTime pDateFineMese = pDateInizioMese.AddMonths(1).AddDays(-1);
            // Days from the start date to the end of bridator month, counted inclusively. Fewer than 15
            // days means the first month is not counted: a start on the 20th of a 31-day month
            // gives 12 days.
            Double giorni = (pDateFineMese - datainizio).TotalDays + 1;
            if (giorni < 15)
                mesi--;
            pDateInizioMese = new DateTime(datafine.Year, datafine.Month, 1);
            // Days from the 1st of the dismissal month to the dismissal date, counted inclusively.
            // Fewer than 15 days means the last month is dropped too: the 10th gives 10 days.
            giorni = (datafine - pDateInizioMese).TotalDays + 1;
            if (giorni < 15)
                mesi--;
            if (mesi > 36)
                mesi = 36;
            // The contribution is the yearly amount in DatiVigenti spread over months and capped
            // at 36. For example, hire on 20 March 2020 with dismissal on 10 February 2021 gives
            // 12 months, minus one each for the short first and last months, so 10 months, paid as
            // yearly/12*10 rounded to cents.
            CedolinoCorrente.ContributoLicenziamento = Math.Round(DatiVigenti.ContributoLicenziamento / 12 * mesi, 2);
        }
        #endregion


        #region Contributo Startup

        private bool CanCalcoloPercentualePartTime()
        {
            if (DipendenteCorrente == null)
                return false;
            return true;
        }

        private void CalcoloPercentualePartTime()
        {
            Decimal vecchiaPercentuale = DipendenteCorrente.PercentualePartTime;
            DipendenteCorrente.PercentualePartTime = CedolinoCorrente.PercentualePartTime.Value;
            // The new percentage and the rescaled amounts are also written into Buffer slots 98
            // and 82-84. These must stay in step with the Minimi fields, since the formulas read
            // the percentage back from Buffer[98].
            DipendenteCorrente.Buffer[98] = DipendenteCorrente.PercentualePartTime;
            // The counters are recalculated after the percentage is stored, so they see the new
            // value.
            CalcolaContatoriCoefficienti();
            // The rateo is rescaled before RetribuzioneMensile is overwritten below, because with
            // no previous percentage it is derived from the old monthly figure. For example, 1200
            // monthly at 50% gives 1200/12/100*50 = 50.00.
            if (vecchiaPercentuale == 0)
                DipendenteCorrente.Minimi.RetribuzioneRateo = Math.Round(DipendenteCorrente.Minimi.RetribuzioneMensile / 12 / 100 * DipendenteCorrente.Buffer[98], 2);
            else
                DipendenteCorrente.Minimi.RetribuzioneRateo = Math.Round(DipendenteCorrente.Minimi.RetribuzioneRateo / vecchiaPercentuale * DipendenteCorrente.Buffer[98], 2);
            // A previous percentage of 0 is treated as full time (100), so the amounts are scaled
            // straight to the new percentage. From 50% to 75%, a monthly 1000.00 becomes
            // 1000/50*75 = 1500.00.
            Decimal divisore = vecchiaPercentuale == 0 ? 100 : vecchiaPercentuale;
            DipendenteCorrente.Minimi.RetribuzioneMensile = Math.Round(DipendenteCorrente.Minimi.RetribuzioneMensile / divisore * DipendenteCorrente.Buffer[98], 2);
            DipendenteCorrente.Minimi.RetribuzioneGiornaliera = Math.Round(DipendenteCorrente.Minimi.RetribuzioneGiornaliera / divisore * DipendenteCorrente.Buffer[98], 2);
            DipendenteCorrente.Buffer[82] = DipendenteCorrente.Minimi.RetribuzioneGiornaliera;
            DipendenteCorrente.Buffer[83] = DipendenteCorrente.Minimi.RetribuzioneMensile;
            DipendenteCorrente.Buffer[84] = DipendenteCorrente.Minimi.RetribuzioneRateo;

        }

        #endregion

        #region Template Esportazione Dati
        private bool DataStorica()
        {
            bool swOk = false;
            // Returns true for a fixed list of companies, matched on CodiceFiscale. One entry is
            // matched on PartitaIva instead.
            if (AziendaCorrente.CodiceFiscale == "00000000001")
                swOk = true;
            if (AziendaCorrente.CodiceFiscale == "XXXXXX00X00X001X")
                swOk = true;
            if (AziendaCorrente.CodiceFiscale == "00000000002")
                swOk = true;
            if (AziendaCorrente.CodiceFiscale == "XXXXXX00X00X002X")
                swOk = true;
            if (AziendaCorrente.CodiceFiscale == "00000000003")
                swOk = true;
            if (AziendaCorrente.CodiceFiscale == "00000000004")
                swOk = true;
            if (AziendaCorrente.CodiceFiscale == "XXXXXX00X00X003X")
                swOk = true;
            if (AziendaCorrente.PartitaIva == "00000000005")
                swOk = true;
            if (AziendaCorrente.CodiceFiscale == "XXXXXX00X00X004X")
                swOk = true;
            if (AziendaCorrente.CodiceFiscale == "XXXXXX00X00X005X")
                swOk = true;
            if (AziendaCorrente.CodiceFiscale == "00000000006")
                swOk = true;
            if (AziendaCorrente.CodiceFiscale == "XXXXXX00X00X006X")
                swOk = true;
            if (AziendaCorrente.CodiceFiscale == "00000000007")
                swOk = true;
            if (AziendaCorrente.CodiceFiscale == "00000000008")
                swOk = true;
            if (AziendaCorrente.CodiceFiscale == "00000000009")
                swOk = true;
            if (AziendaCorrente.CodiceFiscale == "XXXXXX00X00X007X")
                swOk = true;
            if (AziendaCorrente.CodiceFiscale == "00000000010")
                swOk = true;
            if (AziendaCorrente.CodiceFiscale == "XXXXXX00X00X008X")
                swOk = true;
            return swOk;
        }

        #endregion

        #region Campi Calcolabili
        public void VerificaPresenzaCedolini()
        {
            isEnabledTipoElaborazione = provider.VerificaPresenzaCedolini(CedolinitipiCorrente.Id);
        }

        public void VerificaPresenzaProspettiContabili()
        {
            swVerificaPresenzaProspettiContabili = false;
            if (!swCedolinoCalcolato)
                return;
            swCedolinoCalcolato = false;
            // The question is asked only once per calculation, because the flag is cleared first.
            // The result flag is true only when monthly accounting already exists and the user
            // chooses to redo it.
            if (provider.VerificaPresenzaProspettiContabili(AziendaCorrente.Id, AnnoCorrente, MeseCorrente))
            {
                if (MessageBox.Show("Attenzione presenza di calcoli mensili. Vuoi rifare i calcoli?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.Yes) == MessageBoxResult.No)
                    return;
                swVerificaPresenzaProspettiContabili = true;
            }
        }



        #endregion


        #region Campi Calcolati

        internal void ImpostaImpostaNetta()
        {
            int percentuale = -1;
            CedolinoCorrente.Piede.ConguaglioCredito = null;
            CedolinoCorrente.Piede.ImpostaNetta = null;
            // A negative withholding is a credit to the employee: it is moved into
            // ConguaglioCredito with bridator sign flipped, and the net tax stays null. Zero or
            // positive withholding goes to ImpostaNetta. Both fields are cleared first so only one
            // of them is ever set.
            if (CedolinoCorrente.Piede.RitenuteFiscali != null && CedolinoCorrente.Piede.RitenuteFiscali < 0)
                CedolinoCorrente.Piede.ConguaglioCredito = CedolinoCorrente.Piede.RitenuteFiscali * percentuale;
            else
                CedolinoCorrente.Piede.ImpostaNetta = CedolinoCorrente.Piede.RitenuteFiscali;
        }

        internal void CalcoloBonusCovid19()
        {
            int percentuale = 100;
            // Cleared first, so no bonus days leaves the field null rather than a stale value.
            CedolinoCorrente.Piede.BonusCovid19 = null;
            if (!CedolinoCorrente.Piede.GiorniBonusCovid19.IsNullOrZero())
            {
                // The bonus is stored as a percentage of the month's workable days, capped at 100.
                // For example, 11 of 22 days gives 50.00.
                CedolinoCorrente.Piede.BonusCovid19 = FunzioniNumeriche.Arrotonda(100 * (decimal)CedolinoCorrente.Piede.GiorniBonusCovid19.Value / DipendenteCorrente.GiorniLavorabiliMese, 2);
                if (CedolinoCorrente.Piede.BonusCovid19 > percentuale)
                    CedolinoCorrente.Piede.BonusCovid19 = percentuale;
            }
        }

        internal void AggiornaAnfCig()
        {
            int Ordine = 1;
            // Any earlier automatic line S/31 is removed first, so running this again never
            // duplicates it. It is only re-added when the direct-payment amount is non-zero, and
            // then the totals are recomputed.
            Cedolinicorpo cce = CedolinoCorrente.Vocicorpo.FirstOrDefault(x => x.Voce != null && x.Voce.TipoVoceAutomatica == "S" && x.Voce.Codice == 31);
            if (cce != null)
                CedolinoCorrente.Vocicorpo.Remove(cce);
            if (!CedolinoCorrente.Piede.AnfCigPagamentoDiretto.IsNullOrZero())
                AggiungiVoceCorpoAutomatica("S", 31, CedolinoCorrente.Piede.AnfCigPagamentoDiretto, Ordine);
            CalcoloCompetenzeTrattenute(true);
        }

        public Boolean ControlloBonusCovid19Erogato()
        {
            bool swOk = false;
            if (StoricoCedolini != null && StoricoCedolini.Count() > 0)
            {
                // Null bonuses are skipped by the sum. The result is true only when some earlier
                // statement paid a positive bonus.
                decimal? sommaca = StoricoCedolini.Sum(z => z.Piede.BonusCovid19);
                if (sommaca > 0)
                    swOk = true;
            }
            return swOk;
        }
        #endregion
    }
}

namespace CalcoloCedolini.VVModel
{
    using System.ComponentModel;
    using Presenze;
    using Libreria;
    using System;
    using System.Collections.Generic;
    public partial class CalcoloCedoliniVVM : INotifyPropertyChanged
    {
        internal List<string> GetCodiciFiscaliFamiliari(string grado, bool swinabile)
        {

            return provider.GetCodiciFiscaliFamiliari(DipendenteCorrente.Anagrafica.Id, grado, swinabile);
        }
        internal void RicalcoloNewgam(UCCalcoloCedoliniPresenze uCCalcoloCedoliniPresenze,UCPresenzeGestione ucGestione)
        {
            PresenzeVVM.AggiornaPresenzeCedolino(CedolinoCorrente.Id);
            // Full weeks run Monday to Sunday, so the range starts on the Monday on or before the
            // first day of the month.
            InfoGlobali.DateMese(MeseCorrente, AnnoCorrente, out DateTime primo_giorno, out DateTime ultimo_giorno);
            DateTime primo_giorno_settimana = primo_giorno;

            switch (primo_giorno_settimana.DayOfWeek)
            {
                case DayOfWeek.Monday: // CASO BASE
                    break;
                case DayOfWeek.Tuesday:
                    primo_giorno_settimana = primo_giorno.AddDays(-1);
                    break;
                case DayOfWeek.Wednesday:
                    primo_giorno_settimana = primo_giorno.AddDays(-2);
                    break;
                case DayOfWeek.Thursday:
                    primo_giorno_settimana = primo_giorno.AddDays(-3);
                    break;
                case DayOfWeek.Friday:
                    primo_giorno_settimana = primo_giorno.AddDays(-4);
                    break;
                case DayOfWeek.Saturday:
                    primo_giorno_settimana = primo_giorno.AddDays(-5);
                    break;
                case DayOfWeek.Sunday:
                    primo_giorno_settimana = primo_giorno.AddDays(-6);
                    break;
            }
            // The day before that Monday is a Sunday. The loop moves it forward a week at a time
            // while it stays in the current month, so the range ends on the month's last Sunday.
            // For a month starting on a Wednesday, the range starts two days before the 1st.
            // Trailing days after the last Sunday are not included.
            DateTime ultimo_sabato = primo_giorno_settimana.AddDays(-1);

            while (ultimo_sabato.AddDays(7).Month == MeseCorrente)
                ultimo_sabato = ultimo_sabato.AddDays(7);
            provider.GetPresenzeIxtera(DipendenteCorrente.Rapportolavorovarianti, primo_giorno_settimana, ultimo_sabato);

            // Attendance is reloaded only after the import so that the grid shows the new data.
            CaricaPresenze();
            ucGestione.CaricaGiorni(uCCalcoloCedoliniPresenze.griglia);
        }
    }
}

namespace CalcoloCedolini.VVModel
{
    using CalcoloCedolini.Model;
    using Libreria;
    using Libreria.GestioneTabelle;
    using LibreriaPaghe;
    using Microsoft.Win32;
    using StampaMalattie;
    using StampaMalattieEdili;
    using System.ComponentModel;
    using System.Data;
    using System.Windows;
    using System.Windows.Controls;
    using System.Windows.Data;
    using System.Windows.Threading;
    /// <summary>
    /// Converter dal codice evento al descrittivo.
    /// </summary>
    public class TipoEventoConverter : IValueConverter
    {
        #region Methods

        /// <summary>
        /// Converte il codice evento nel suo descrittivo.
        /// </summary>
        /// <param name="value">Il valore da convertire.</param>
        /// <param name="targetType">Il tipo di parametro target.</param>
        /// <param name="parameter">Il terzo parametro da utilizzare nella conversione.</param>
        /// <param name="culture">CultureInfo.</param>
        /// <returns>Returns la descrizione dell'evento.</returns>
        public object Convert(object value, Type targetType, object parameter, System.Globalization.CultureInfo culture)
        {
            // Empty string is the result both for a missing code and for a code not found, so the
            // bound view never shows null.
            string desc = string.Empty;
            
            // Null and empty values are treated alike; the lookup below is skipped for them.
            if (value == null || string.IsNullOrEmpty(value.ToString()))
            {
                return desc;
            }            

            // Codes are looked up only in table 69 of the buffered tables; the first row whose
            // Codice equals the value's text wins if duplicates exist.
            desc = GestoreTabelle.TabellaTampone.Where(x => x.IdTabella == 69).FirstOrDefault(
                x => x.Codice == value.ToString())?.Descrizione ?? string.Empty;
            return desc;
        }

        /// <summary>
        /// Converte la descrizione nel codice evento (disabilitata, non viene utilizzata da questo programma).
        /// </summary>
        /// <param name="value">Il valore da convertire.</param>
        /// <param name="targetType">Il tipo di parametro target.</param>
        /// <param name="parameter">Il terzo parametro da utilizzare nella conversione.</param>
        /// <param name="culture">CultureInfo.</param>
        /// <returns>Null.</returns>
        public object? ConvertBack(object value, Type targetType, object parameter, System.Globalization.CultureInfo culture)
        {
            // One-way binding only: returning null means edits in the view never write a code back
            // to the source.
            return null;
        }
        #endregion
    }
}

namespace CalcoloCedolini.VVModel
{
    /// <summary>
    /// Holding area for the amounts gathered while a pay slip is computed; the arrays are allocated
    /// here so callers can index them without a null check.
    /// </summary>
    internal class AppoggioImponibili
    {
        #region Constructors

        public AppoggioImponibili()
        {
        }
        #endregion

        #region Properties

        public decimal accantonamentoforzato { get; set; }

        public decimal ammontarecompensisportivi = 0;

        public decimal ammontaremance = 0;

        public decimal ammontarepremi = 0;

        public decimal competenzelorde = 0;

        public decimal contributipremi { get; set; }

        /// <summary>
        /// Twelve fiscal taxable slots, one more than the eleven withholding slots below, so the
        /// two arrays cannot be indexed in step past slot 10.
        /// </summary>
        public decimal[] imponibilifiscali = new decimal[12];

        /// <summary>
        /// The 9 by 7 shape must stay the same as ritenuteazienda and ritenutprinevani, which are
        /// indexed with the same pair of indices.
        /// </summary>
        public decimal[,] imponibilisociali = new decimal[9, 7];

        public decimal imponibilemance = 0;

        public decimal imponibilepremi = 0;

        public decimal ritenutemance { get; set; }

        public decimal[,] ritenuteazienda = new decimal[9, 7];

        public decimal[] ritenutefiscali = new decimal[11];

        public decimal ritenutepremi { get; set; }

        public decimal[,] ritenutprinevani = new decimal[9, 7];

        public bool swammalato { get; set; }

        public bool swesclusionedetassazionemance { get; set; }

        public bool swesclusionedetassazionepremi { get; set; } = false;

        /// <summary>
        /// Seven flags, matching the second dimension of the 9 by 7 social arrays.
        /// </summary>
        public bool[] swritenuteelam = new bool[7];
        #endregion
    }
}

namespace CalcoloCedolini.VVModel
{
    public partial class CalcoloCedoliniVVM : INotifyPropertyChanged
    {
        #region Nested Types

        private sealed partial class fb
        {
            public int prggiornoevento;

            #region Methods

            /// <summary>
            /// True when the period ends on or after the event's day, so a period ending exactly on
            /// that day still counts.
            /// </summary>
            internal bool aoi(PeriodoEvento x)
                => x.FinoA >= this.prggiornoevento;
            #endregion
        }
        private sealed class fj
        {
            #region Fields

            public Cedolinieventicalcoli item;
            #endregion

            #region Methods

            /// <summary>
            /// Nullable equality written out: two nulls match, and a null never matches a value, so
            /// 0 cannot stand in for a missing code.
            /// </summary>
            internal bool aoy(Cedolinicorpo z)
            {
                int? nullable = z.IdVoce;
                int? codiceIndennita = this.item.CodiceIndennita;
                return nullable.GetValueOrDefault() == codiceIndennita.GetValueOrDefault() & nullable.HasValue == codiceIndennita.HasValue;
            }
            #endregion
        }
        private sealed class fk
        {
            #region Fields

            public Rapportilavororatei rlr;
            #endregion

            #region Methods

            /// <summary>
            /// Unlike the check above, a null VoceCedolino matches nothing, not even Id 0, because
            /// HasValue must be true.
            /// </summary>
            internal bool aoz(Vocipaga x)
            {
                int id = x.Id;
                int? voceCedolino = this.rlr.VoceCedolino;
                return id == voceCedolino.GetValueOrDefault() & voceCedolino.HasValue;
            }

            internal bool apa(Vocipaga x)
            {
                int id = x.Id;
                int? voceCedolino = this.rlr.VoceCedolino;
                return id == voceCedolino.GetValueOrDefault() & voceCedolino.HasValue;
            }

            internal bool apb(Vocipaga x)
            {
                int id = x.Id;
                int? voceCedolino = this.rlr.VoceCedolino;
                return id == voceCedolino.GetValueOrDefault() & voceCedolino.HasValue;
            }
            #endregion
        }
        #endregion
    }
}

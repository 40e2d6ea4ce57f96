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
                bool? esito = Varie.controlloattivazionemodulo(4, new DateTime(AnnoCorrente, MeseCorrente, 1));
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

/*
 * Acts as the WPF view model for one company's monthly construction-fund data. Setting
 * AziendaCorrente, then CassaEdileCorrente, MeseCorrente and AnnoCorrente makes the property
 * setters reload employees, funds, sites and the per-worker records from EdiliziaProvider.
 * Commands bound to the UI open modal windows or swap pages through InfoPage to edit a worker
 * record and its site-work and sickness rows, and each window closing is followed by a reload, so
 * the grids show what the provider stored. Other commands sum the loaded worker records into
 * report parameters, a payment slip or the CNCE_FlussoInput declaration, which CreaDenuncia
 * assembles and creafilexml writes out element by element through reflection. Most actions assume
 * the company and fund are already selected, and their CanExecute predicates enforce only part of
 * that.
 */
using Edilizia.DataAccess;
using Edilizia.Model;
using GestioneAnagrafica.Model;
using Libreria;
using Libreria.Model;
using Main;
using Main.DataAccess;
using Microsoft.Win32;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.IO;
using System.Linq;
using System.Reflection;
using System.Text;
using System.Windows;
using System.Windows.Controls;
using System.Xml;
using System.Xml.Schema;
using System.Xml.Serialization;
using GestioneAnagrafica.DataAccess;
using Controlli.Command;
using LibreriaPaghe.CalcolaMinimi;

namespace Edilizia.VVModel
{
    public class EdiliziaVVM : ZENRELORModel
    {
        #region Proprietà

        ObservableCollection<DatoRiepilogo> riepilogo;
        /// <summary>
        /// Holds the site-work window while it is open, so that AggiornaLavoroCantiere and
        /// CancellaLavoroCantiere can close it after a successful save or delete.
        /// MostraDatiCantiereLavoro replaces it each time it runs.
        /// </summary>
        WPFCantiereLavoro wpfcantlav;
        /// <summary>
        /// Holds the sickness window while it is open, so that AggiornaDatoMalattia and
        /// CancellaDatoMalattia can close it after a successful save or delete. MostraDatiMalattia
        /// replaces it each time it runs.
        /// </summary>
        WPFDatiMalattia wpfdatimal;
        ObservableCollection<AziendaEnte> casseedili;
        ObservableCollection<Commessa> cantieri;
        Commessa cantierecorrente;
        Commessa cantiereacquisizione;
        AziendaEnte cassaedilecorrente;
        ObservableCollection<Dipendente> dipendenti;
        Dipendente dipendentecorrente;
        ObservableCollection<Datiedililavoratore> datiedilicorrenti;
        Datiedililavoratore datoedilecorrente;
        ObservableCollection<Datiedililavorocantiere> daticantieri;
        Datiedililavorocantiere datocantierecorrente;
        ObservableCollection<Datiedilimalattia> datiedilimalattia;
        Datiedilimalattia datomalattiacorrente;
        Datiedilirecupprevcompl datoprevcomp;
        Aziende aziendacorrente;
        int mesecorrente;
        int annocorrente;

        /// <summary>
        /// Navigation stack handed to InfoPage.CambiaPage whenever the view switches between the
        /// management page and the worker page.
        /// </summary>
        public Stack<UserControl> ListaUC;

        /// <summary>
        /// Data access for every load and save in this class. The constructor replaces this
        /// instance with the provider passed to it.
        /// </summary>
        EdiliziaProvider provider = new EdiliziaProvider();
        public ObservableCollection<DatoRiepilogo> Riepilogo
        {
            get { return riepilogo; }
            set
            {
                riepilogo = value;
                OnPropertyChanged("Riepilogo");
            }
        }

        public ObservableCollection<AziendaEnte> CasseEdili
        {
            get { return casseedili; }
            set
            {
                casseedili = value;
                OnPropertyChanged("CasseEdili");
            }
        }

        public ObservableCollection<Commessa> Cantieri
        {
            get { return cantieri; }
            set
            {
                cantieri = value;
                OnPropertyChanged("Cantieri");
            }
        }

        public Commessa CantiereCorrente
        {
            get { return cantierecorrente; }
            set
            {
                cantierecorrente = value;
                OnPropertyChanged("CantiereCorrente");
            }
        }

        /// <summary>
        /// Read by Acquisizione after the assignment window closes. A non-null site starts the data
        /// import for that site.
        /// </summary>
        public Commessa CantiereAcquisizione
        {
            get { return cantiereacquisizione; }
            set
            {
                cantiereacquisizione = value;
                OnPropertyChanged("CantiereAcquisizione");
            }
        }

        public AziendaEnte CassaEdileCorrente
        {
            get { return cassaedilecorrente; }
            set
            {
                cassaedilecorrente = value;
                // A non-null fund reloads bridator sites and the worker records for the current period.
                // AziendaCorrente must already be set.
                if (cassaedilecorrente == null) Cantieri = null; else
                {
                    Cantieri = provider.GetCantieri(AziendaCorrente.Id, CassaEdileCorrente.Id);
                    DatiEdiliCorrenti = provider.GetDatiLavoratori(AziendaCorrente.Id, MeseCorrente, AnnoCorrente, CassaEdileCorrente.Id);
                }
                OnPropertyChanged("CassaEdileCorrente");
            }
        }

        public ObservableCollection<Dipendente> Dipendenti
        {
            get { return dipendenti; }
            set
            {
                dipendenti = value;
                OnPropertyChanged("Dipendenti");
            }
        }

        /// <summary>
        /// NuovoDati reads this after the employee-selection window closes and stops when it is
        /// null.
        /// </summary>
        public Dipendente DipendenteCorrente
        {
            get { return dipendentecorrente; }
            set
            {
                dipendentecorrente = value;
                OnPropertyChanged("DipendenteCorrente");
            }
        }

        public ObservableCollection<Aziende> ListaAziende { get; set; }

        /// <summary>
        /// The worker records for the selected company, fund, month and year. The print,
        /// payment-slip and file commands are enabled only while it holds at least one record, and
        /// all their totals are sums over it.
        /// </summary>
        public ObservableCollection<Datiedililavoratore> DatiEdiliCorrenti
        {
            get { return datiedilicorrenti; }
            set
            {
                datiedilicorrenti = value;
                OnPropertyChanged("DatiEdiliCorrenti");
            }
        }

        /// <summary>
        /// The worker record being edited. Its Id links the site-work, sickness and
        /// pension-recovery rows, and the delete and child-create commands stay disabled while that
        /// Id is 0.
        /// </summary>
        public Datiedililavoratore DatoEdileCorrente
        {
            get { return datoedilecorrente; }
            set
            {
                datoedilecorrente = value;
                OnPropertyChanged("DatoEdileCorrente");
            }
        }

        public ObservableCollection<Datiedililavorocantiere> DatiCantieri
        {
            get { return daticantieri; }
            set
            {
                daticantieri = value;
                OnPropertyChanged("DatiCantieri");
            }
        }

        public Datiedililavorocantiere DatoCantiereCorrente
        {
            get { return datocantierecorrente; }
            set
            {
                datocantierecorrente = value;
                OnPropertyChanged("DatoCantiereCorrente");
            }
        }

        public ObservableCollection<Datiedilimalattia> DatiEdiliMalattia
        {
            get { return datiedilimalattia; }
            set
            {
                datiedilimalattia = value;
                OnPropertyChanged("DatiEdiliMalattia");
            }
        }

        public Datiedilimalattia DatoMalattiaCorrente
        {
            get { return datomalattiacorrente; }
            set
            {
                datomalattiacorrente = value;
                OnPropertyChanged("DatoMalattiaCorrente");
            }
        }

        /// <summary>
        /// Saved by AggiornaLavoratore right after the worker record and linked to that record's
        /// Id.
        /// </summary>
        public Datiedilirecupprevcompl DatoPrevComp
        {
            get { return datoprevcomp; }
            set
            {
                datoprevcomp = value;
                OnPropertyChanged("DatoPrevComp");
            }
        }

        /// <summary>
        /// The value must not be null, because the setter reads its Id and RagionprineVane at once.
        /// The steps run in order: the global company info is updated first, then the funds and the
        /// employees for the current month and year are loaded, and the fund selection is cleared
        /// last.
        /// </summary>
        public Aziende AziendaCorrente
        {
            get { return aziendacorrente; }
            set
            {
                aziendacorrente = value;
                // Publishes the selection to the shared InfoGlobali, so code reading it elsewhere
                // sees the same company.
                Libreria.InfoGlobali.IdAziendaCorrente = (short?)aziendacorrente.Id;
                Libreria.InfoGlobali.AziendaCorrente = aziendacorrente.RagionprineVane;
                CambioAziendaProvider pro = new CambioAziendaProvider();
                pro.AggiornaUtenti();
                CaricaEnti();

                // Uses MeseCorrente and AnnoCorrente as they stand, so both must be set before the
                // company, as the constructor does.
                Dipendenti = provider.GetDipendenti(AziendaCorrente.Id, MeseCorrente, AnnoCorrente);
                CasseEdili = provider.GetEnti(AziendaCorrente.Id);

                // Clearing the fund goes through its setter, so Cantieri becomes null while
                // DatiEdiliCorrenti keeps whatever it held before.
                CassaEdileCorrente = null;
                
                OnPropertyChanged("AziendaCorrente");
            }
        }

        /// <summary>
        /// A new month reloads the worker records only when both a company and a fund are selected;
        /// otherwise the value is only stored. Setting the month and then the year triggers two
        /// reloads.
        /// </summary>
        public int MeseCorrente
        {
            get { return mesecorrente; }
            set
            {
                mesecorrente = value;
                if (AziendaCorrente != null && CassaEdileCorrente != null) DatiEdiliCorrenti = provider.GetDatiLavoratori(AziendaCorrente.Id, value, AnnoCorrente, CassaEdileCorrente.Id);
                OnPropertyChanged("MeseCorrente");
            }
        }

        /// <summary>
        /// Follows the same reload rule as MeseCorrente. The new year is already stored when the
        /// provider is called.
        /// </summary>
        public int AnnoCorrente
        {
            get { return annocorrente; }
            set
            {
                annocorrente = value;
                if (AziendaCorrente != null && CassaEdileCorrente != null) DatiEdiliCorrenti = provider.GetDatiLavoratori(AziendaCorrente.Id, MeseCorrente, AnnoCorrente, CassaEdileCorrente.Id);
                OnPropertyChanged("AnnoCorrente");
            }
        }

        /// <summary>
        /// Each command is built in the constructor from an action and a predicate that decides
        /// whether it can run.
        /// </summary>
        public DelegateCommand NuovoCommand { get; private set; }

        public DelegateCommand AggiornaLavoratoreCommand { get; private set; }

        public DelegateCommand VisualizzaCommand { get; private set; }

        public DelegateCommand CancellaLavoratoreCommand { get; private set; }

        public DelegateCommand EsciLavoratoreCommand { get; private set; }

        public DelegateCommand NuovoCantiereCommand { get; private set; }

        public DelegateCommand AggiornaCantiereCommand { get; private set; }

        public DelegateCommand CancellaCantiereCommand { get; private set; }

        public DelegateCommand NuovoDatoMalattiaCommand { get; private set; }

        public DelegateCommand AggiornaMalattiaCommand { get; private set; }

        public DelegateCommand CancellaMalattiaCommand { get; private set; }

        public DelegateCommand CreaFileCommand { get; private set; }

        public DelegateCommand AcquisizioneCommand { get; private set; }

        public DelegateCommand BonificoCommand { get; private set; }

        public DelegateCommand RiepilogoCommand { get; private set; }

        public DelegateCommand EsciCommand { get; private set; }

        public DelegateCommand VerificaCommand { get; private set; }

        public DelegateCommand RiepilogoDipendentiCommand { get; private set; }

        public DelegateCommand ArretratiFondiCommand { get; private set; }

        public DelegateCommand RiepilogoAnnoCommand { get; private set; }

        #endregion Proprietà

        #region Costruttore

        /// <summary>
        /// The month and the year are set before the company because the AziendaCorrente setter
        /// loads employees for them. While no company is selected, their setters only store the
        /// value. The company is looked up in ListaAziende by the global company id and must be
        /// found there, since the setter dereferences it. When a global activity id is set, the
        /// fund tied to that activity is preselected if it is among the company's funds.
        /// </summary>
        public EdiliziaVVM(EdiliziaProvider provider)
        {
            this.provider = provider;
            ListaAziende = GestioneAnagrafica.DataAccess.RicercaAziendaProvider.GetAziende();
            MeseCorrente = InfoGlobali.MeseCorrente;
            AnnoCorrente = InfoGlobali.AnnoCorrente;
            AziendaCorrente = ListaAziende.FirstOrDefault(x => x.Id == InfoGlobali.IdAziendaCorrente);
            NuovoCommand = new DelegateCommand(o => NuovoDati(), o => AbilitaNuovoCommand());
            AggiornaLavoratoreCommand = new DelegateCommand(o => AggiornaLavoratore(), o => AbilitaAggiornaLavoratoreCommand());
            VisualizzaCommand = new DelegateCommand(o => CaricaDatiAzienda(), o => AbilitaVisualizzaCommand());
            CancellaLavoratoreCommand = new DelegateCommand(o => CancellaLavoratore(), o => AbilitaCancellaLavoratoreCommand());
            EsciLavoratoreCommand = new DelegateCommand(o => ChiudiGestioneLavoratore(), o => true);
            NuovoCantiereCommand = new DelegateCommand(o => NuovoCantiereLavoro(), o => AbilitaNuovoCantiereCommand());
            AggiornaCantiereCommand = new DelegateCommand(o => AggiornaLavoroCantiere(), o => AbilitaAggiornaCantiereCommand());
            CancellaCantiereCommand = new DelegateCommand(o => CancellaLavoroCantiere(), o => AbilitaCancellaCantiereCommand());
            NuovoDatoMalattiaCommand = new DelegateCommand(o => NuovoDatoMalattia(), o => AbilitaNuovoDatoMalattiaCommand());
            AggiornaMalattiaCommand = new DelegateCommand(o => AggiornaDatoMalattia(), o => AbilitaAggiornaMalattiaCommand());
            CancellaMalattiaCommand = new DelegateCommand(o => CancellaDatoMalattia(), o => AbilitaCancellaMalattiaCommand());
            CreaFileCommand = new DelegateCommand(o => CreaFile(), o => AbilitaCreaFileCommand());
            // The exit command closes the page registered under the name "Edilizia" through
            // InfoGlobali.
            EsciCommand = new DelegateCommand(o => InfoGlobali.ChiudiPagina("Edilizia"), o => true);
            AcquisizioneCommand = new DelegateCommand(o => Acquisizione(), o => AbilitaAcquisizioneCommand());
            // The payment slip and both monthly reports share AbilitaCreaFileCommand, so each
            // needs at least one loaded worker record.
            BonificoCommand = new DelegateCommand(o => StampaBonifico(), o => AbilitaCreaFileCommand());
            RiepilogoCommand = new DelegateCommand(o => StampaRiepilogo(), o => AbilitaCreaFileCommand());
            // VerificaCommand and RiepilogoAnnoCommand are always enabled, yet their actions still
            // read AziendaCorrente.
            VerificaCommand = new DelegateCommand(o => VerificaCasse(), o => true);
            RiepilogoDipendentiCommand = new DelegateCommand(o => StampaRiepilogoDipendenti(), o => AbilitaCreaFileCommand());
            RiepilogoAnnoCommand = new DelegateCommand(o => StampaRiepilogoAnno(), o => true);
            // Enabled only when the month and year pass the test in AbilitaArretratiFondiCommand.
            ArretratiFondiCommand = new DelegateCommand(o => CalcoloArretratiFondoSanitario(), o => AbilitaArretratiFondiCommand());
            if (InfoGlobali.IdAttivitaCorrente != null)
            {
                // Asks the provider for the fund tied to the current activity. A null result means
                // no fund is preselected.
                int? idcassaedile = provider.GetIdCassaCorrente(InfoGlobali.IdAttivitaCorrente.Value);
                if (idcassaedile != null)
                {
                    // FirstOrDefault yields null when that id is not among the company's funds.
                    // The fund then stays unselected and the load below is skipped.
                    CassaEdileCorrente = CasseEdili.FirstOrDefault(x => x.Id == idcassaedile);
                    if(CassaEdileCorrente!=null)DatiEdiliCorrenti = provider.GetDatiLavoratori(AziendaCorrente.Id, MeseCorrente, AnnoCorrente, CassaEdileCorrente.Id);
                }
            }
        }

        /// <summary>
        /// Builds the report parameters from the selection plus one total per field over
        /// DatiEdiliCorrenti, then shows Riepilogo.rdlc over the per-site summary rows returned by
        /// the provider. Nulls count as 0 in every sum, so a field missing on every record totals
        /// 0. With no records at all, AbilitaCreaFileCommand keeps the command disabled.
        /// </summary>
        private void StampaRiepilogo()
        {
            List<ParametriReport> listaParametri = new List<ParametriReport>();
            listaParametri.Add(new ParametriReport() { Nome = "Cassa", Valore = CassaEdileCorrente.Descrizione });
            listaParametri.Add(new ParametriReport() { Nome = "Azienda", Valore = AziendaCorrente.RagionprineVane });
            // ToString("00") pads the month to two digits, so month 3 is shown as "03" before the
            // slash and the year.
            listaParametri.Add(new ParametriReport() { Nome = "Mese", Valore = "Mese : " + MeseCorrente.ToString("00") + "/" + AnnoCorrente.ToString() });
            // sommaore only carries the totals into the parameters below and is never saved.
            Datiedililavoratore sommaore = new Datiedililavoratore()
            {
                AccantonamentoFerie = DatiEdiliCorrenti.Sum(x => x.AccantonamentoFerie.GetValueOrDefault()),
                AccantonamentoGNF = DatiEdiliCorrenti.Sum(x => x.AccantonamentoGNF.GetValueOrDefault()),
                AccantonamentoGNFMalInf = DatiEdiliCorrenti.Sum(x => x.AccantonamentoGNFMalInf.GetValueOrDefault()),
                AccantonamentoRiposiAnnui = DatiEdiliCorrenti.Sum(x => x.AccantonamentoRiposiAnnui.GetValueOrDefault()),
                AnticipoAccantonamento = DatiEdiliCorrenti.Sum(x => x.AnticipoAccantonamento.GetValueOrDefault()),
                ContributoANCE = DatiEdiliCorrenti.Sum(x => x.ContributoANCE.GetValueOrDefault()),
                ContributoDitta = DatiEdiliCorrenti.Sum(x => x.ContributoDitta.GetValueOrDefault()),
                ImponibileContributivo = DatiEdiliCorrenti.Sum(x => x.ImponibileContributivo.GetValueOrDefault()),
                ImponibileContrSanz = DatiEdiliCorrenti.Sum(x => x.ImponibileContrSanz.GetValueOrDefault()),
                ImponibileGNF = DatiEdiliCorrenti.Sum(x => x.ImponibileGNF.GetValueOrDefault()),
                ImponibileINPS = DatiEdiliCorrenti.Sum(x => x.ImponibileINPS.GetValueOrDefault()),
                ImponibileTFR = DatiEdiliCorrenti.Sum(x => x.ImponibileTFR.GetValueOrDefault()),
                ImportoRimborsoCIG = DatiEdiliCorrenti.Sum(x => x.ImportoRimborsoCIG.GetValueOrDefault()),
                OreAssenzeGiustificate = DatiEdiliCorrenti.Sum(x => x.OreAssenzeGiustificate.GetValueOrDefault()),
                OreCarenza = DatiEdiliCorrenti.Sum(x => x.OreCarenza.GetValueOrDefault()),
                OreCig = DatiEdiliCorrenti.Sum(x => x.OreCig.GetValueOrDefault()),
                OreCigAltro = DatiEdiliCorrenti.Sum(x => x.OreCigAltro.GetValueOrDefault()),
                OreCongedi = DatiEdiliCorrenti.Sum(x => x.OreCongedi.GetValueOrDefault()),
                OreFerie = DatiEdiliCorrenti.Sum(x => x.OreFerie.GetValueOrDefault()),
                OreInfortunio = DatiEdiliCorrenti.Sum(x => x.OreInfortunio.GetValueOrDefault()),
                OreMalattia = DatiEdiliCorrenti.Sum(x => x.OreMalattia.GetValueOrDefault()),
                OrePermessiNonRetribuiti = DatiEdiliCorrenti.Sum(x => x.OrePermessiNonRetribuiti.GetValueOrDefault()),
                OreTrimestrePrecedente = DatiEdiliCorrenti.Sum(x => x.OreTrimestrePrecedente.GetValueOrDefault()),
                QuotaTFR = DatiEdiliCorrenti.Sum(x => x.QuotaTFR.GetValueOrDefault()),
                TFRDaVersare = DatiEdiliCorrenti.Sum(x => x.TFRDaVersare.GetValueOrDefault()),
                TFRGiorniLavorabili = DatiEdiliCorrenti.Sum(x => x.TFRGiorniLavorabili.GetValueOrDefault()),
                TFRImportoFAP = DatiEdiliCorrenti.Sum(x => x.TFRImportoFAP.GetValueOrDefault())
            };
            // The wait cursor stays until the report window is closed, because ShowDialog blocks
            // until then.
            System.Windows.Input.Mouse.OverrideCursor = System.Windows.Input.Cursors.Wait;
            listaParametri.Add(new ParametriReport() { Nome = "AccantonamentoFerie", Valore = sommaore.AccantonamentoFerie.HasValue ? sommaore.AccantonamentoFerie.Value.ToString() : "0" });
            listaParametri.Add(new ParametriReport() { Nome = "AccantonamentoGNF", Valore = sommaore.AccantonamentoGNF.HasValue ? sommaore.AccantonamentoGNF.Value.ToString() : "0" });
            listaParametri.Add(new ParametriReport() { Nome = "AccantonamentoGNFMalInf", Valore = sommaore.AccantonamentoGNFMalInf.HasValue ? sommaore.AccantonamentoGNFMalInf.Value.ToString() : "0" });
            listaParametri.Add(new ParametriReport() { Nome = "AccantonamentoRiposiAnnui", Valore = sommaore.AccantonamentoRiposiAnnui.HasValue ? sommaore.AccantonamentoRiposiAnnui.Value.ToString() : "0" });
            listaParametri.Add(new ParametriReport() { Nome = "AnticipoAccantonamento", Valore = sommaore.AnticipoAccantonamento.HasValue ? sommaore.AnticipoAccantonamento.Value.ToString() : "0" });
            listaParametri.Add(new ParametriReport() { Nome = "ContributoANCE", Valore = sommaore.ContributoANCE.HasValue ? sommaore.ContributoANCE.Value.ToString() : "0" });
            listaParametri.Add(new ParametriReport() { Nome = "ContributoDitta", Valore = sommaore.ContributoDitta.HasValue ? sommaore.ContributoDitta.Value.ToString() : "0" });
            listaParametri.Add(new ParametriReport() { Nome = "ImponibileContributivo", Valore = sommaore.ImponibileContributivo.HasValue ? sommaore.ImponibileContributivo.Value.ToString() : "0" });
            listaParametri.Add(new ParametriReport() { Nome = "ImponibileContrSanz", Valore = sommaore.ImponibileContrSanz.HasValue ? sommaore.ImponibileContrSanz.Value.ToString() : "0" });
            listaParametri.Add(new ParametriReport() { Nome = "ImponibileGNF", Valore = sommaore.ImponibileGNF.HasValue ? sommaore.ImponibileGNF.Value.ToString() : "0" });
            listaParametri.Add(new ParametriReport() { Nome = "ImponibileINPS", Valore = sommaore.ImponibileINPS.HasValue ? sommaore.ImponibileINPS.Value.ToString() : "0" });
            listaParametri.Add(new ParametriReport() { Nome = "ImponibileTFR", Valore = sommaore.ImponibileTFR.HasValue ? sommaore.ImponibileTFR.Value.ToString() : "0" });
            listaParametri.Add(new ParametriReport() { Nome = "ImportoRimborsoCIG", Valore = sommaore.ImportoRimborsoCIG.HasValue ? sommaore.ImportoRimborsoCIG.Value.ToString() : "0" });
            listaParametri.Add(new ParametriReport() { Nome = "OreAssenzeGiustificate", Valore = sommaore.OreAssenzeGiustificate.HasValue ? sommaore.OreAssenzeGiustificate.Value.ToString() : "0" });
            listaParametri.Add(new ParametriReport() { Nome = "OreCarenza", Valore = sommaore.OreCarenza.HasValue ? sommaore.OreCarenza.Value.ToString() : "0" });
            listaParametri.Add(new ParametriReport() { Nome = "OreCig", Valore = sommaore.OreCig.HasValue ? sommaore.OreCig.Value.ToString() : "0" });
            listaParametri.Add(new ParametriReport() { Nome = "OreCongedi", Valore = sommaore.OreCongedi.HasValue ? sommaore.OreCongedi.Value.ToString() : "0" });
            listaParametri.Add(new ParametriReport() { Nome = "OreFerie", Valore = sommaore.OreFerie.HasValue ? sommaore.OreFerie.Value.ToString() : "0" });
            listaParametri.Add(new ParametriReport() { Nome = "OreInfortunio", Valore = sommaore.OreInfortunio.HasValue ? sommaore.OreInfortunio.Value.ToString() : "0" });
            listaParametri.Add(new ParametriReport() { Nome = "OreMalattia", Valore = sommaore.OreMalattia.HasValue ? sommaore.OreMalattia.Value.ToString() : "0" });
            listaParametri.Add(new ParametriReport() { Nome = "OrePermessiNonRetribuiti", Valore = sommaore.OrePermessiNonRetribuiti.HasValue ? sommaore.OrePermessiNonRetribuiti.Value.ToString() : "0" });
            listaParametri.Add(new ParametriReport() { Nome = "OreTrimestrePrecedente", Valore = sommaore.OreTrimestrePrecedente.HasValue ? sommaore.OreTrimestrePrecedente.Value.ToString() : "0" });
            listaParametri.Add(new ParametriReport() { Nome = "QuotaTFR", Valore = sommaore.QuotaTFR.HasValue ? sommaore.QuotaTFR.Value.ToString() : "0" });
            listaParametri.Add(new ParametriReport() { Nome = "TFRDaVersare", Valore = sommaore.TFRDaVersare.HasValue ? sommaore.TFRDaVersare.Value.ToString() : "0" });
            listaParametri.Add(new ParametriReport() { Nome = "TFRGiorniLavorabili", Valore = sommaore.TFRGiorniLavorabili.HasValue ? sommaore.TFRGiorniLavorabili.Value.ToString() : "0" });
            listaParametri.Add(new ParametriReport() { Nome = "TFRImportoFAP", Valore = sommaore.TFRImportoFAP.HasValue ? sommaore.TFRImportoFAP.Value.ToString() : "0" });
            // The report's data set is the per-site summary for the same company, month, year and
            // fund. The totals above reach the report only as parameters.
            ObservableCollection<RiepilogoCantiere> riepilogativi = provider.GetRiepilogativiCantieri(AziendaCorrente.Id, MeseCorrente, AnnoCorrente, CassaEdileCorrente.Id);
            ElsatixRepo dip = new ElsatixRepo("Edilizia", riepilogativi, "Riepilogo.rdlc", listaParametri);
            dip.ShowDialog();
            System.Windows.Input.Mouse.OverrideCursor = System.Windows.Input.Cursors.Arrow;
        }

        /// <summary>
        /// The import needs a selected fund, because its Id is passed to the provider.
        /// </summary>
        private bool AbilitaAcquisizioneCommand()
        {
            return CassaEdileCorrente != null;
        }

        /// <summary>
        /// The assignment window is modal and receives this view model. After it closes, a non-null
        /// CantiereAcquisizione triggers the provider import for the current fund, month and year,
        /// followed by a reload so the grid shows the imported records. A null site skips both
        /// steps and shows no message.
        /// </summary>
        private void Acquisizione()
        {
            WPFAssegnazioneCantiere cantiere = new WPFAssegnazioneCantiere(this);
            cantiere.ShowDialog();
            if (CantiereAcquisizione != null)
            {
                provider.AcquisizioneDati(CassaEdileCorrente.Id, MeseCorrente, AnnoCorrente, CantiereAcquisizione, AziendaCorrente.Id);
                DatiEdiliCorrenti = provider.GetDatiLavoratori(AziendaCorrente.Id, MeseCorrente, AnnoCorrente, CassaEdileCorrente.Id);
                MessageBox.Show("Fine acquisizione dati edili");
            }
        }

        /// <summary>
        /// The transfer amount adds the GNF and GNFMalInf accruals, a TFR part (quota plus worker
        /// and company contributions) and the fund, fund-worker, ANCE, Prevedi and FSN
        /// contributions, each summed over the loaded records. The same sums are written into the
        /// description text, and only the final total is rounded.
        /// </summary>
        private void StampaBonifico()
        {
            Bonifico bonifico = provider.CaricaDatiAnagraficiBonifico(AziendaCorrente.Id, CassaEdileCorrente.Id, AnnoCorrente, MeseCorrente);
            decimal accgnf = DatiEdiliCorrenti.Sum(x => x.AccantonamentoGNF)==null?0:DatiEdiliCorrenti.Sum(x => x.AccantonamentoGNF).Value;
            decimal accmalinf = DatiEdiliCorrenti.Sum(x => x.AccantonamentoGNFMalInf) == null ? 0 : DatiEdiliCorrenti.Sum(x => x.AccantonamentoGNFMalInf).Value;
            decimal tfr = FunzioniNumeriche.ToDecimal(datiedilicorrenti.Sum(x => x.QuotaTFR)) + FunzioniNumeriche.ToDecimal(datiedilicorrenti.Sum(x => x.ContributoLavoratore)) + FunzioniNumeriche.ToDecimal(datiedilicorrenti.Sum(x => x.ContributoDitta));
            bonifico.ImportoVersamento = accgnf + accmalinf + tfr;
            bonifico.ImportoVersamento += FunzioniNumeriche.ToDecimal(DatiEdiliCorrenti.Sum(x => x.ContributoCassa));
            bonifico.ImportoVersamento += FunzioniNumeriche.ToDecimal(DatiEdiliCorrenti.Sum(x => x.ContributoCassaDipendente));
            bonifico.ImportoVersamento += FunzioniNumeriche.ToDecimal(DatiEdiliCorrenti.Sum(x => x.ContributoANCE));
            bonifico.ImportoVersamento += FunzioniNumeriche.ToDecimal(DatiEdiliCorrenti.Sum(x => x.ContributoPrevedi));
            bonifico.ImportoVersamento += FunzioniNumeriche.ToDecimal(DatiEdiliCorrenti.Sum(x => x.FondoSanitarioNazionale));
            StringBuilder dettaglioVersamento = new StringBuilder("(");
            dettaglioVersamento.Append("Acc.Gnf:" + accgnf.ToString());
            dettaglioVersamento.Append(" Acc.MalInf:" + accmalinf.ToString());
            dettaglioVersamento.Append(" Tfr:" + tfr.ToString());
            dettaglioVersamento.Append(" Ctr.Azi = " + FunzioniNumeriche.ToDecimal(DatiEdiliCorrenti.Sum(x => x.ContributoCassa)).ToString());
            dettaglioVersamento.Append(" Ctr.Dip = " + FunzioniNumeriche.ToDecimal(DatiEdiliCorrenti.Sum(x => x.ContributoCassaDipendente)).ToString());
            dettaglioVersamento.Append(" Ctr.Ance = " + FunzioniNumeriche.ToDecimal(DatiEdiliCorrenti.Sum(x => x.ContributoANCE)).ToString());
            dettaglioVersamento.Append(" Ctr.Contr. = " + FunzioniNumeriche.ToDecimal(DatiEdiliCorrenti.Sum(x => x.ContributoPrevedi)).ToString());
            dettaglioVersamento.Append(" FSN = " + FunzioniNumeriche.ToDecimal(DatiEdiliCorrenti.Sum(x => x.FondoSanitarioNazionale)).ToString() + ")");
            bonifico.DettaglioVersamento = dettaglioVersamento.ToString();
            bonifico.Mese = MeseCorrente;
            bonifico.Anno = AnnoCorrente;
            // Math.Round with 0 decimals rounds to the nearest whole unit and sends halves to the
            // even neighbour: 1234.5 becomes 1234 and 1235.5 becomes 1236.
            bonifico.ImportoVersamento = Math.Round(bonifico.ImportoVersamento, 0);
            ObservableCollection<Bonifico> listadati = new ObservableCollection<Bonifico>();
            listadati.Add(bonifico);
            // The slip is wrapped in a one-item collection, the data shape the print window is
            // given.
            new ElsatixXPS(listadati, new StampaBonifico()).ShowDialog();
        }

        /// <summary>
        /// Adds up fourteen rates from the fund's contribution table, company and worker shares
        /// alike, each passed through FunzioniNumeriche.ToDecimal first. CreaDenuncia multiplies
        /// the result directly by the summed contributory base of all records.
        /// </summary>
        decimal calcolaaliquota(casseedilicontributi contributi)
        {
            return FunzioniNumeriche.ToDecimal(contributi.CtrCassaEdileAzienda)
                + FunzioniNumeriche.ToDecimal(contributi.CtrCassaEdileDipendente)
                + FunzioniNumeriche.ToDecimal(contributi.CtrQuoteProvincialiAzienda)
                + FunzioniNumeriche.ToDecimal(contributi.CtrQuoteProvincialiDipendente)
                + FunzioniNumeriche.ToDecimal(contributi.CtrQuoteNazionaliAzienda)
                + FunzioniNumeriche.ToDecimal(contributi.CtrQuoteNazionaliDipendente)
                + FunzioniNumeriche.ToDecimal(contributi.CtrApeAzienda)
                + FunzioniNumeriche.ToDecimal(contributi.CtrApesAzienda)
                + FunzioniNumeriche.ToDecimal(contributi.CtrFormazioneAzienda)
                + FunzioniNumeriche.ToDecimal(contributi.CtrCptAzienda)
                + FunzioniNumeriche.ToDecimal(contributi.CtrAltro1Azienda)
                + FunzioniNumeriche.ToDecimal(contributi.CtrAltro2Azienda)
                + FunzioniNumeriche.ToDecimal(contributi.CtrAltro3Azienda)
                + FunzioniNumeriche.ToDecimal(contributi.CtrAltro4Azienda);
        }

        /// <summary>
        /// Requires a loaded, non-empty list. A null list and an empty list both disable the
        /// command.
        /// </summary>
        private bool AbilitaCreaFileCommand()
        {
            if (DatiEdiliCorrenti == null) return false;
            return DatiEdiliCorrenti.Count > 0;
        }

        /// <summary>
        /// Returns true only for a month number below 3 in one fixed year. Any other period
        /// disables the arrears export.
        /// </summary>
        private bool AbilitaArretratiFondiCommand()
        {
            if (MeseCorrente < 3 && AnnoCorrente == 2019) return true;
            return false;
        }

        /// <summary>
        /// Only a sickness row with a non-zero Id can be deleted. The same non-zero test guards the
        /// other delete commands.
        /// </summary>
        private bool AbilitaCancellaMalattiaCommand()
        {
            if (DatoMalattiaCorrente == null) return false;
            return DatoMalattiaCorrente.Id != 0;
        }

        /// <summary>
        /// Saving a site row depends on the row's own IsValid and not on its Id, so a freshly built
        /// row can be saved.
        /// </summary>
        private bool AbilitaAggiornaCantiereCommand()
        {
            if (DatoCantiereCorrente == null) return false;
            return DatoCantiereCorrente.IsValid;
        }

        private bool AbilitaCancellaCantiereCommand()
        {
            if (DatoCantiereCorrente == null) return false;
            return DatoCantiereCorrente.Id != 0;
        }

        /// <summary>
        /// Saving a sickness row needs a start date. DateTime.MinValue is the default of a DateTime
        /// that was never set.
        /// </summary>
        private bool AbilitaAggiornaMalattiaCommand()
        {
            if (DatoMalattiaCorrente == null) return false;
            return DatoMalattiaCorrente.DataInizio != DateTime.MinValue;
        }

        /// <summary>
        /// Site rows and sickness rows link to DatoEdileCorrente.Id, so both create commands wait
        /// until the worker record has a non-zero Id.
        /// </summary>
        private bool AbilitaNuovoCantiereCommand()
        {
            if (DatoEdileCorrente == null) return false;
            return DatoEdileCorrente.Id != 0;
        }

        private bool AbilitaNuovoDatoMalattiaCommand()
        {
            if (DatoEdileCorrente == null) return false;
            return DatoEdileCorrente.Id != 0;
        }

        /// <summary>
        /// A new worker record needs the full selection plus at least one employee to pick from.
        /// </summary>
        private bool AbilitaNuovoCommand()
        {
            return AziendaCorrente != null && MeseCorrente != 0 && AnnoCorrente != 0 && Dipendenti != null && Dipendenti.Count > 0 && CassaEdileCorrente != null;
        }

        private bool AbilitaAggiornaLavoratoreCommand()
        {
            return DatoEdileCorrente != null;
        }

        /// <summary>
        /// Loading the grid needs the same selection that CaricaDatiAzienda dereferences.
        /// </summary>
        private bool AbilitaVisualizzaCommand()
        {
            return AziendaCorrente != null && MeseCorrente != 0 && AnnoCorrente != 0 && CassaEdileCorrente != null;
        }

        private bool AbilitaCancellaLavoratoreCommand()
        {
            if (DatoEdileCorrente == null) return false;
            return DatoEdileCorrente.Id != 0;
        }

        /// <summary>
        /// Opens the employee picker. When an employee is chosen, the method reuses the first
        /// loaded record whose IdRapportoLavoro matches, or else builds a blank record stamped with
        /// the current company, fund, month and year. It then switches to the worker page.
        /// </summary>
        private void NuovoDati()
        {
            WPFDipendente finestra = new WPFDipendente(this) { WindowStartupLocation = WindowStartupLocation.CenterOwner };
            finestra.ShowDialog();
            if (DipendenteCorrente == null) return;
               
            Datiedililavoratore dato = DatiEdiliCorrenti.FirstOrDefault(x => x.IdRapportoLavoro == DipendenteCorrente.Id);
            if (dato == null)
            {
                DatoEdileCorrente = new Datiedililavoratore();
                DatoEdileCorrente.IdRapportoLavoro = DipendenteCorrente.Id;
                DatoEdileCorrente.Anno = AnnoCorrente;
                DatoEdileCorrente.Mese = MeseCorrente;
                // The company Id is narrowed to short here, the same width
                // InfoGlobali.IdAziendaCorrente is stored with.
                DatoEdileCorrente.IdAzienda = (short)AziendaCorrente.Id;
                DatoEdileCorrente.IdEnte = CassaEdileCorrente.Id;
                // A new record starts with empty child lists and a blank pension-recovery row.
                // MostraGestioneLavoratore then reloads the child lists from the provider, using
                // the record's current Id.
                DatiCantieri = new ObservableCollection<Datiedililavorocantiere>();
                DatiEdiliMalattia = new ObservableCollection<Datiedilimalattia>();
                DatoPrevComp = new Datiedilirecupprevcompl();
            }
            else
            {
                DatoEdileCorrente = dato;
                // An existing record brings its stored pension-recovery row.
                DatoPrevComp = provider.GetDatiEdiliRecPrevComp(DatoEdileCorrente.Id);
            }
            MostraGestioneLavoratore();
        }

        /// <summary>
        /// Returns true only when both saves succeed; a failed worker save skips the second save.
        /// The bound command discards the result, and the page stays as it is either way.
        /// </summary>
        private bool AggiornaLavoratore()
        {
            // The worker record is saved first, so that bridator Id exists before the pension-recovery
            // row is linked to it and saved.
            if (provider.AggiornaDatiLavoratore(DatoEdileCorrente))
            {
                DatoPrevComp.IdDatiEdiliLavoratore = DatoEdileCorrente.Id;
                return provider.AggiornaDatiRecPrevComp(DatoPrevComp);
            }
            return false;
        }

        /// <summary>
        /// Reloads the grid for the current selection. Callers must have a company and a fund set,
        /// which the Visualizza predicate checks.
        /// </summary>
        private void CaricaDatiAzienda()
        {
            DatiEdiliCorrenti = provider.GetDatiLavoratori(AziendaCorrente.Id, MeseCorrente, AnnoCorrente, CassaEdileCorrente.Id);
        }

        /// <summary>
        /// On success the view goes back to the management page, which reloads the list so the
        /// deleted record disappears. On failure nothing changes.
        /// </summary>
        private void CancellaLavoratore()
        {
            if (provider.CancellaDatiLavoratore(DatoEdileCorrente))
            {
                ChiudiGestioneLavoratore();
            }
        }


        /// <summary>
        /// A null company yields a null list of funds.
        /// </summary>
        private void CaricaEnti()
        {
            if (AziendaCorrente == null)
                CasseEdili = null;
            else
                CasseEdili = provider.GetEnti(AziendaCorrente.Id);
        }

        /// <summary>
        /// Reloads before switching, so the management page shows the stored state.
        /// </summary>
        public void ChiudiGestioneLavoratore()
        {
            CaricaDatiAzienda();
            InfoPage.CambiaPage<UCEdiliziaGestione>(ListaUC, this);
        }

        /// <summary>
        /// The page switch happens before the child lists load. Both loads use DatoEdileCorrente,
        /// so it must be set before this call.
        /// </summary>
        public void MostraGestioneLavoratore()
        {
            InfoPage.CambiaPage<UCEdiliziaLavoratore>(ListaUC, this);
            DatiCantieri = provider.GetDatiLavoroCantieri(DatoEdileCorrente.Id);
            DatiEdiliMalattia = provider.GetDatiEdiliMalattia(datoedilecorrente.Id);
        }

        #endregion Costruttore

        #region Gestione Cantieri

        public void NuovoCantiereLavoro()
        {
            //Recupero cantieri ce lavoratore
            DatiCantieri = provider.GetDatiLavoroCantieri(DatoEdileCorrente.Id);
            // The new site row is linked to the worker record before the modal window opens.
            DatoCantiereCorrente = new Datiedililavorocantiere();
            DatoCantiereCorrente.IdDatiEdiliLavoratore = DatoEdileCorrente.Id;
            MostraDatiCantiereLavoro();
        }

        /// <summary>
        /// A successful save closes the window, which lets MostraDatiCantiereLavoro go on with its
        /// reload. A failed save leaves the window open so the user can correct the row.
        /// </summary>
        internal void AggiornaLavoroCantiere()
        {
            if (provider.AggiornaDatiLavoroCantiere(DatoCantiereCorrente))
            {
                if (wpfcantlav != null) wpfcantlav.Close();
            }
        }

        /// <summary>
        /// Deletion follows the same rule: the window closes only when the provider reports
        /// success.
        /// </summary>
        internal void CancellaLavoroCantiere()
        {
            if (provider.CancellaDatiLavoroCantiere(DatoCantiereCorrente))
            {
                if (wpfcantlav != null) wpfcantlav.Close();
            }
        }

        /// <summary>
        /// ShowDialog blocks until the window closes, so the reload below runs after any save or
        /// delete done in it.
        /// </summary>
        public void MostraDatiCantiereLavoro()
        {
            wpfcantlav = new WPFCantiereLavoro(this) { WindowStartupLocation = WindowStartupLocation.CenterOwner };
            wpfcantlav.ShowDialog();
            //Recupero  i cantieri associati al lavoratore per formare la griglia
            DatiCantieri = provider.GetDatiLavoroCantieri(DatoEdileCorrente.Id);
        }

        #endregion Gestione Cantieri

        #region Gestione Malattie

        /// <summary>
        /// Closes the sickness window only when the provider reports success, which lets
        /// MostraDatiMalattia go on.
        /// </summary>
        public void AggiornaDatoMalattia()
        {
            if (provider.AggiornaDatiEdiliMalattia(DatoMalattiaCorrente))
            {
                if (wpfdatimal != null) wpfdatimal.Close();
            }
        }

        /// <summary>
        /// The new sickness row is tied to the current worker record before the window opens. Its
        /// start date stays unset until the user fills it, and that keeps the save command
        /// disabled.
        /// </summary>
        public void NuovoDatoMalattia()
        {
            DatoMalattiaCorrente = new Datiedilimalattia();
            DatoMalattiaCorrente.IdDatiEdiliLavoratore = DatoEdileCorrente.Id;
            MostraDatiMalattia();
        }

        /// <summary>
        /// Closes the window only after the provider confirms the deletion.
        /// </summary>
        public void CancellaDatoMalattia()
        {
            if (provider.CancellaDatiEdiliMalattia(DatoMalattiaCorrente))
            {
                if (wpfdatimal != null) wpfdatimal.Close();
            }
        }

        /// <summary>
        /// Works like the site window: the window is shown modally, then the worker's sickness rows
        /// are reloaded.
        /// </summary>
        public void MostraDatiMalattia()
        {
            wpfdatimal = new WPFDatiMalattia(this) { WindowStartupLocation = WindowStartupLocation.CenterOwner };
            wpfdatimal.ShowDialog();
            DatiEdiliMalattia = provider.GetDatiEdiliMalattia(DatoEdileCorrente.Id);
        }

        #endregion Gestione Malattie

        /// <summary>
        /// Looks up the pension-recovery row for a worker record Id through the provider.
        /// </summary>
        internal Datiedilirecupprevcompl GetDatoPrevComp(int iddatoedile)
        {
            return provider.GetDatiEdiliRecPrevComp(iddatoedile);
        }

        #region Gestione File XML

        /// <summary>
        /// CreaDenuncia runs before any dialog. When it returns null, after warning about a site
        /// without codes, nothing is asked or written. Cancelling the save dialog also writes
        /// nothing.
        /// </summary>
        public void CreaFile()
        {
            CNCE_FlussoInput testxml = new CNCE_FlussoInput();
            // The creation timestamp is the local time of the run.
            testxml.DataCreazione = DateTime.Now;
            testxml.IDProdSoftware = "00000000000";
            testxml.NomeProdSoftware = "Esempio Software";
            testxml.VersioneFlusso = "2.3";
            testxml.CNCE_Denuncia = CreaDenuncia();
            if (testxml.CNCE_Denuncia == null) return;
            Assembly a = System.Reflection.Assembly.GetAssembly(typeof(EdiliziaVVM));
            Stream st = a.GetManifestResourceStream("Edilizia.Model.CNCE_FlussoInput.xsd");
            XmlSerializer s = new XmlSerializer(typeof(XmlSchema));
            XmlSchema xs = (XmlSchema)s.Deserialize(st);
            XmlSerializer xmlserializer = new XmlSerializer(testxml.GetType());
            SaveFileDialog save = new SaveFileDialog();
            save.Filter = "File xml|*.xml";
            save.Title = "Salvataggio dence.xml";
            save.FileName = "dence.xml";
            // StreamWriter writes UTF-8 by default, which matches the declaration that creafilexml
            // puts in the document.
            if (save.ShowDialog() == true)
            {
                StreamWriter f = new StreamWriter(save.FileName);
                creafilexml(f, testxml);
                f.Flush();
                f.Close();
            }
        }

        /// <summary>
        /// Builds the XML tree by reflecting over the public properties of the input object and its
        /// nested parts. Scalar properties become text elements through creaelemento. The denuncia
        /// list, its sites, its summary, its workers and their site-work and sickness rows get
        /// their own branches, each in its own namespace. The tree is saved to the given writer,
        /// and the caller flushes and closes it.
        /// </summary>
        private void creafilexml(StreamWriter file, CNCE_FlussoInput filexml)
        {
            XmlDocument dence = new XmlDocument();
            XmlDeclaration xmldecl;
            xmldecl = dence.CreateXmlDeclaration("1.0", "UTF-8", null);
            dence.AppendChild(xmldecl);
            // Set on the object before the reflection loop, so the value is written as one of the
            // top-level elements.
            filexml.TotDenunceFornite = "1";
            XmlElement xmlroot = dence.CreateElement("CNCE_FlussoInput");
            xmlroot.SetAttribute("xmlns", "http://mut.cnce.it/schemas/denunce/flussoinput");
            xmlroot.SetAttribute("xmlns:CNCE_Cantiere", "http://mut.cnce.it/schemas/denunce/cantiere");
            xmlroot.SetAttribute("xmlns:CNCE_Denuncia", "http://mut.cnce.it/schemas/denunce/denuncia");
            xmlroot.SetAttribute("xmlns:CNCE_Lavoratore", "http://mut.cnce.it/schemas/denunce/lavoratore");
            xmlroot.SetAttribute("xmlns:CNCE_Malattia", "http://mut.cnce.it/schemas/denunce/malattia");
            xmlroot.SetAttribute("xmlns:CNCE_LavoroCantiere", "http://mut.cnce.it/schemas/denunce/lavorocantiere");
            xmlroot.SetAttribute("xmlns:CNCE_Riepilogo", "http://mut.cnce.it/schemas/denunce/riepilogo");
            xmlroot.SetAttribute("xmlns:xsi", "http://www.w3.org/2001/XMLSchema-instance");
            xmlroot.SetAttribute("schemaLocation", "http://mut.cnce.it/schemas/denunce/flussoinput W:\\SiceNet_CNCE\\Specifiche\\Schemi\\CNCE_FlussoInput.xsd");
            // Top-level properties other than CNCE_Denuncia become elements with no prefix and no
            // namespace.
            foreach (var prop in filexml.GetType().GetProperties())
            {
                if (prop.Name == "CNCE_Denuncia")
                {
                    // CreateElement takes the prefix first. The property name is used as prefix
                    // and local name, and each block gets bridator own namespace, matching the xmlns
                    // prefixes declared on the root.
                    XmlElement xmpad = dence.CreateElement(prop.Name, prop.Name, "http://mut.cnce.it/schemas/denunce/denuncia");
                    // All denunce go inside the single CNCE_Denuncia element created above.
                    foreach (CNCE_Denuncia dec in filexml.CNCE_Denuncia)
                    {
                        // Clearing this collection before serialisation makes the default branch
                        // emit bridator element with empty text.
                        dec.CNCE_LavoratoreNonDipendente = null;
                        foreach (var prop1 in dec.GetType().GetProperties())
                        {
                            switch (prop1.Name)
                            {
                                #region Cantiere

                                case "CNCE_Cantiere":
                                    // One CNCE_Cantiere element per site, each holding one child
                                    // per site property.
                                    foreach (CNCE_Cantiere can in dec.CNCE_Cantiere)
                                    {
                                        XmlElement xmpad1 = dence.CreateElement(prop1.Name, prop1.Name,
                                                                                "http://mut.cnce.it/schemas/denunce/cantiere");
                                        foreach (var prop2 in can.GetType().GetProperties())
                                        {
                                            xmpad1.AppendChild(creaelemento(prop2, dence, can, prop1.Name,
                                                                            "http://mut.cnce.it/schemas/denunce/cantiere"));
                                        }
                                        xmpad.AppendChild(xmpad1);
                                    }
                                    break;

                                #endregion Cantiere

                                #region Riepilogo

                                case "CNCE_Riepilogo":
                                    XmlElement xmpad2 = dence.CreateElement(prop1.Name, prop1.Name,
                                                                            "http://mut.cnce.it/schemas/denunce/riepilogo");
                                    // The summary object must not be null, because GetType is
                                    // called on it. CreaDenuncia always assigns one.
                                    object ogg = (prop1.GetValue(dec, null) as CNCE_Riepilogo);
                                    foreach (PropertyInfo prop3 in ogg.GetType().GetProperties())
                                    {
                                        XmlElement xmpad3 = dence.CreateElement(prop1.Name, prop3.Name,
                                                                                "http://mut.cnce.it/schemas/denunce/riepilogo");
                                        // CNCE_AltriContributi sits one level deeper and is left
                                        // out entirely when null.
                                        if (prop3.Name == "CNCE_AltriContributi")
                                        {
                                            CNCE_AltriContributi cnc = prop3.GetValue(ogg, null) as CNCE_AltriContributi;
                                            if (cnc != null)
                                            {
                                                foreach (PropertyInfo pr in cnc.GetType().GetProperties())
                                                {
                                                    XmlElement xm = dence.CreateElement(prop3.Name, pr.Name,
                                                                                        "http://mut.cnce.it/schemas/denunce/riepilogo");
                                                    object ob = pr.GetValue(cnc, null);
                                                    XmlText xt = dence.CreateTextNode(ob == null
                                                                                          ? string.Empty
                                                                                          : ob.ToString());
                                                    xm.AppendChild(xt);
                                                    xmpad3.AppendChild(xm);
                                                }
                                                xmpad2.AppendChild(xmpad3);
                                            }
                                        }
                                        else
                                        {
                                            object ob = prop3.GetValue(ogg, null);
                                            XmlText xt = dence.CreateTextNode(ob == null
                                                                                  ? string.Empty
                                                                                  : ob.ToString());
                                            xmpad3.AppendChild(xt);
                                            xmpad2.AppendChild(xmpad3);
                                        }
                                    }
                                    xmpad.AppendChild(xmpad2);
                                    break;

                                #endregion Riepilogo

                                #region Lavoratore

                                case "CNCE_Lavoratore":
                                    // Each worker becomes one element. Its site-work rows and
                                    // sickness data go inside that element, and every other
                                    // property becomes a plain child.
                                    foreach (CNCE_Lavoratore lav in dec.CNCE_Lavoratore)
                                    {
                                        XmlElement xmLavoratore = dence.CreateElement(prop1.Name, prop1.Name, "http://mut.cnce.it/schemas/denunce/lavoratore");
                                        foreach (var prop2 in lav.GetType().GetProperties())
                                        {
                                            switch (prop2.Name)
                                            {
                                                case "CNCE_LavoroCantiere":
                                                    // One child element per site-work row of the worker.
                                                    foreach (CNCE_LavoroCantiere lavCan in lav.CNCE_LavoroCantiere)
                                                    {
                                                        XmlElement xmLavCan = dence.CreateElement(prop2.Name, prop2.Name, "http://mut.cnce.it/schemas/denunce/lavorocantiere");
                                                        foreach (var item1 in lavCan.GetType().GetProperties())
                                                        {
                                                            xmLavCan.AppendChild(creaelemento(item1, dence, lavCan, prop2.Name, "http://mut.cnce.it/schemas/denunce/lavorocantiere"));
                                                        }
                                                        xmLavoratore.AppendChild(xmLavCan);
                                                    }
                                                    break;

                                                case "CNCE_Malattia":
                                                    // When the worker has no sickness rows, no
                                                    // CNCE_Malattia element is added.
                                                    XmlElement xmLavMal = dence.CreateElement(prop2.Name, prop2.Name, "http://mut.cnce.it/schemas/denunce/malattia");
                                                    foreach (CNCE_Malattia lavMal in lav.CNCE_Malattia)
                                                    {
                                                        foreach (var item3 in lavMal.GetType().GetProperties())
                                                        {
                                                            xmLavMal.AppendChild(creaelemento(item3, dence, lavMal, prop2.Name, "http://mut.cnce.it/schemas/denunce/malattia"));
                                                        }
                                                        xmLavoratore.AppendChild(xmLavMal);
                                                    }
                                                    break;

                                                default:
                                                    xmLavoratore.AppendChild(creaelemento(prop2, dence, lav, prop1.Name, "http://mut.cnce.it/schemas/denunce/lavoratore"));
                                                    break;
                                            }
                                        }
                                        xmpad.AppendChild(xmLavoratore);
                                    }
                                    break;

                                #endregion Lavoratore

                                default:
                                    xmpad.AppendChild(creaelemento(prop1, dence, dec, prop.Name, "http://mut.cnce.it/schemas/denunce/denuncia"));
                                    break;
                            }
                        }
                    }
                    xmlroot.AppendChild(xmpad);
                }
                else
                    xmlroot.AppendChild(creaelemento(prop, dence, filexml, "", ""));
            }
            dence.AppendChild(xmlroot);
            dence.Save(file);
        }

        /// <summary>
        /// Creates the element prefix:name in the given namespace, with the property value's
        /// ToString() as text, or empty text for null. Numbers and dates are therefore written in
        /// the current culture's format.
        /// </summary>
        private XmlElement creaelemento(PropertyInfo prop, XmlDocument dence, object filexml, string padre, string uri)
        {
            XmlElement xmpad1 = dence.CreateElement(padre, prop.Name, uri);
            object ob = prop.GetValue(filexml, null);
            XmlText xt = dence.CreateTextNode(ob == null ? string.Empty : ob.ToString());
            xmpad1.AppendChild(xt);
            return xmpad1;
        }

        /// <summary>
        /// Assembles one CNCE_Denuncia for the selected company, fund, month and year. It holds the
        /// company details from the provider, one numbered entry for each distinct site across all
        /// loaded worker records, one worker entry per record with its site-work and sickness rows,
        /// and the closing summary. As soon as a site has neither the fund's site code nor the MUT
        /// code, it shows a message and returns null, and CreaFile then stops. Otherwise it returns
        /// a one-item list.
        /// </summary>
        public List<CNCE_Denuncia> CreaDenuncia()
        {
            bool pres = false;
            List<CNCE_Denuncia> listadendenunce = new List<CNCE_Denuncia>();
            CNCE_Denuncia bobdenuncia = new CNCE_Denuncia();
            bobdenuncia.CassaEdileDest = CassaEdileCorrente.CodiceCassa;
            bobdenuncia.CodiceImpresa = CassaEdileCorrente.CodiceImpresa;
            bobdenuncia.AnnoDenuncia = AnnoCorrente.ToString();
            bobdenuncia.MeseDenuncia = MeseCorrente.ToString();
            bobdenuncia.SequenzaDenuncia = "0";
            //Carico i dati Anagrafici dell'AZIENDA
            DatiAnagraficiAzienda dat = provider.GetDatiAnagraficiAzienda(AziendaCorrente.Id, CassaEdileCorrente.Id);
            bobdenuncia.SL_CAP = dat.SlCap.ToString();
            bobdenuncia.SL_CodiceComune = dat.SlCodiceComune;
            bobdenuncia.SL_Comune = dat.SlComune;
            bobdenuncia.SL_Email = dat.Email;
            bobdenuncia.SL_Fax = dat.Fax;
            bobdenuncia.SL_Indirizzo = dat.SlIndirizzo;
            // Both Localita fields repeat the municipality name.
            bobdenuncia.SL_Localita = dat.SlComune;
            bobdenuncia.SL_Provincia = dat.SlProvincia;
            bobdenuncia.SL_NumeroCivico = dat.SlNumeroCivico;
            bobdenuncia.SL_Telefono = dat.Telefono;
            // SL_TipoVia stays unset when the source is null; a present value is trimmed.
            if (dat.SlTipoVia != null) bobdenuncia.SL_TipoVia = dat.SlTipoVia.Trim();
            bobdenuncia.SO_CAP = dat.Cap.ToString();
            bobdenuncia.SO_CodiceComune = dat.CodiceComune;
            bobdenuncia.SO_Comune = dat.Comune;
            bobdenuncia.SO_Email = dat.Email;
            bobdenuncia.SO_EmailPEC = dat.EmailPec;
            bobdenuncia.SO_Fax = dat.Fax;
            bobdenuncia.SO_Indirizzo = dat.Indirizzo;
            bobdenuncia.SO_Localita = dat.Comune;
            bobdenuncia.SO_Provincia = dat.Provincia;
            bobdenuncia.SO_Telefono = dat.Telefono;
            // TelefonoCompil is assigned again further down from the consultant's phone, and that
            // later value is the one kept.
            bobdenuncia.TelefonoCompil = dat.Telefono;
            bobdenuncia.CodiceFiscale = dat.CodiceFiscale;
            // The IBAN is split at fixed offsets: 2 characters of country code, 2 check digits, 1
            // CIN, 5 ABI, 5 CAB and 12 account characters, 27 in all. Any non-empty IBAN shorter
            // than 27 characters makes Substring throw.
            if (!String.IsNullOrEmpty(dat.IBAN))
            {
                bobdenuncia.IM_CodPaese = dat.IBAN.Substring(0, 2);
                bobdenuncia.IM_CheckDigit = dat.IBAN.Substring(2, 2);
                bobdenuncia.IM_CIN = dat.IBAN.Substring(4, 1);
                bobdenuncia.IM_ABI = dat.IBAN.Substring(5, 5);
                bobdenuncia.IM_CAB = dat.IBAN.Substring(10, 5);
                bobdenuncia.IM_ContoCorrente = dat.IBAN.Substring(15, 12);
            }
            bobdenuncia.CodiceFiscale = dat.CodiceFiscale;
            bobdenuncia.PartitaIVA = dat.PartitaIva;
            bobdenuncia.RagionprineVane = dat.RagionprineVane;
            bobdenuncia.CodiceINAIL = dat.CodiceInail;
            string contratto = provider.GetTipoContrattoEdilizia(CassaEdileCorrente.Id);
            // Only the codes "01" to "04" are mapped. Any other value, null included, leaves
            // CCNLApplicato at its default.
            switch (contratto)
            {
                case "01": bobdenuncia.CCNLApplicato = CNCE_DenunciaCCNLApplicato.Item01; break;
                case "02": bobdenuncia.CCNLApplicato = CNCE_DenunciaCCNLApplicato.Item02; break;
                case "03": bobdenuncia.CCNLApplicato = CNCE_DenunciaCCNLApplicato.Item03; break;
                case "04": bobdenuncia.CCNLApplicato = CNCE_DenunciaCCNLApplicato.Item04; break;
            }
            bobdenuncia.DE_SituazioneDenuncia = string.Empty;
            bobdenuncia.DE_GiornoSituazione = string.Empty;
            bobdenuncia.DE_TotOpePT = 0;
            bobdenuncia.CodiceConsulente = dat.CodiceConsulente;
            bobdenuncia.CodiceFiscaleConsulente = dat.CodiceFiscaleConsulente;
            bobdenuncia.ReferenteCompil = dat.Referente;
            bobdenuncia.TelefonoCompil = dat.TelefonoConsulente;
            // creo i dati dei cantieri trovando i cantieri dai dati edili
            bobdenuncia.CNCE_Cantiere = new List<CNCE_Cantiere>();
            // Collects every site-work row of every loaded worker, one provider call per worker.
            // The list feeds both the site entries and each worker's site-work rows below.
            ObservableCollection<Datiedililavorocantiere> daticantieri1 = new ObservableCollection<Datiedililavorocantiere>();
            foreach (Datiedililavoratore lav in DatiEdiliCorrenti)
            {
                foreach (Datiedililavorocantiere lavcan in provider.GetDatiLavoroCantieri(lav.Id))
                {
                    daticantieri1.Add(lavcan);
                }
            }
            int ind = 0;
            Dictionary<string, int> listacantieridenuncia = new Dictionary<string, int>();
            // Each distinct IdCommessa gets the next sequence number, formatted to three digits,
            // so the first site is "001" and the second "002".
            foreach (int idcantiere in daticantieri1.Select(x=>x.IdCommessa).Distinct())
            {
                ind++;
                CNCE_Cantiere can = provider.GetAnagraficaCantiere(idcantiere);
                can.CA_NumeroProgr = ind.ToString("000");
                decimal ore = 0; decimal imponibile = 0;
                // The variable ore holds the sum of ImponibilprineVane for the site, not hours. It
                // is written into CA_RetrImponibileINPS, while ImponibileContributivo goes into
                // CA_RetrImponibileContr.
                ore= FunzioniNumeriche.ToDecimal(daticantieri1.Where(x => x.IdCommessa == idcantiere).Sum(x => x.ImponibilprineVane));
                imponibile =FunzioniNumeriche.ToDecimal(daticantieri1.Where(x => x.IdCommessa == idcantiere).Sum(x => x.ImponibileContributivo));
                can.CA_RetrImponibileINPS = ore.ToString();
                can.CA_RetrImponibileContr = imponibile.ToString();
                bobdenuncia.CNCE_Cantiere.Add(can);
                //Verifico se il cantiere ha i valori corretti
                if(string.IsNullOrEmpty(can.CA_CodCantiereCE) && can.CA_CodiceUnivocoCongruita==null)
                {
                    MessageBox.Show("Impostare il codice cassa edile o il codice identificativo MUT per la commessa " + can.CA_Denominazione);
                    return null;
                }
                //Creo la tabellina per creare i lavoratori i cantieri
                string codunivococantiere = can.CA_CodiceUnivocoCongruita != null ? can.CA_CodiceUnivocoCongruita.ToString() : can.CA_CodCantiereCE;
                if (string.IsNullOrEmpty(codunivococantiere)) codunivococantiere = ind.ToString();
                listacantieridenuncia.Add(codunivococantiere, ind);
            }
            //****CARICO TUTTI I LAVORATORI E LE LORO MALATTIE E I CANTIERI DI LAVORO
            bobdenuncia.CNCE_Lavoratore = new List<CNCE_Lavoratore>();
            // One CNCE_Lavoratore per loaded record, in list order.
            foreach (Datiedililavoratore dato in DatiEdiliCorrenti)
            {
                CNCE_Lavoratore lav = new CNCE_Lavoratore();
                // Personal data is filled from the record's employment variant. Fields read below,
                // such as LV_GiornoCessazione, PRE_AdesioneFondo and PRE_ModalitaAdesione, hold
                // whatever this call and the type's defaults left in them.
                provider.CaricaDatiAnagraficiLavoratore(lav, dato.IdRapportoLavoroVariante);
                // A null OreCarenza becomes an empty string, since a nullable value without a
                // value returns "" from ToString. The other hour fields below behave the same way.
                lav.ORE_Carenza = (dato.OreCarenza).ToString();
                // Amounts are rounded to whole units with Math.Round's default, which sends halves
                // to the even number (2.5 becomes 2, 3.5 becomes 4). A null amount leaves its
                // field unset.
                if (dato.AccantonamentoFerie != null) lav.LV_AccantonFerie = Math.Round(dato.AccantonamentoFerie.Value).ToString();
                if(dato.AccantonamentoGNF != null) lav.LV_AccantonGNF = Math.Round(dato.AccantonamentoGNF.Value).ToString();
                if (dato.AccantonamentoGNFMalInf != null) lav.LV_AccantonGNFMalInf = Math.Round(dato.AccantonamentoGNFMalInf.Value).ToString();
                if(dato.AccantonamentoRiposiAnnui!=null) lav.LV_AccantonRiposiAnnui = Math.Round(dato.AccantonamentoRiposiAnnui.Value).ToString();
                lav.LV_AltraCassa = dato.AltraCassa;
                if(dato.AnticipoAccantonamento!=null)lav.LV_AnticipoAccantonamento = Math.Round(dato.AnticipoAccantonamento.Value).ToString();
                // The end date is read as a four-digit year at offset 0, a month at 5 and a day at
                // 8, as in yyyy-MM-dd. When the year and month match the record, only the two day
                // characters are kept and the termination type becomes "1". An end date in another
                // month passes through unchanged.
                if (!string.IsNullOrEmpty(lav.LV_GiornoCessazione))
                {
                    if (Convert.ToInt16(lav.LV_GiornoCessazione.Substring(0, 4)) == dato.Anno &&
                        Convert.ToInt16(lav.LV_GiornoCessazione.Substring(5, 2)) == dato.Mese)
                    {
                        lav.LV_GiornoCessazione = lav.LV_GiornoCessazione.Substring(8, 2);
                        lav.LV_TipoCessazione = "1";
                    }
                }
                if (dato.ImponibileContributivo != null) lav.LV_ImponibileContributivo = Math.Round(dato.ImponibileContributivo.Value).ToString();
                if (dato.ImponibileContrSanz != null) lav.LV_ImponibileContrSanz = Math.Round(dato.ImponibileContrSanz.Value).ToString();
                if (dato.ImponibileGNF != null) lav.LV_ImponibileGNF = Math.Round(dato.ImponibileGNF.Value).ToString();

                //Imponibile contributivo dall'imponibile Gnf aumentato dell'1.2345
                if (provider.GetIdProvincia(CassaEdileCorrente.Id) == 6 && dato.ImponibileGNF!=null)
                    lav.LV_ImponibileContributivo=Math.Round(dato.ImponibileGNF.Value * 1.2345m).ToString();

                // For licence "29" with province id 1, the same replacement applies. Both rules
                // overwrite the rounded value set above: a GNF base of 1000.00 gives 1234.5, which
                // rounds to 1234.
                if(InfoGlobali.LicenzaUso=="29" && provider.GetIdProvincia(CassaEdileCorrente.Id) == 1 && dato.ImponibileGNF != null)
                    lav.LV_ImponibileContributivo=Math.Round(dato.ImponibileGNF.Value * 1.2345m).ToString();
                if (dato.ImponibileTFR != null) lav.LV_ImponibileTFR = Math.Round(dato.ImponibileTFR.Value).ToString();
                if (dato.ImportoRimborsoCIG != null) lav.LV_ImportoRimborsoCIG = Math.Round(dato.ImportoRimborsoCIG.Value).ToString();
                // "S" marks work outside the province; otherwise the field is empty.
                lav.LV_LavFuoriProvincia = dato.LavoratoreFuoriProvincia ? "S" : string.Empty;
                if (dato.OreAltraCassa != null)
                {
                    lav.LV_OreLavorateAltreCasse = dato.OreAltraCassa.Value;
                    lav.LV_OreLavorateAltreCasseSpecified = true;
                }

                // Fetched once here for the minimum-pay calls that follow.
                int idprovincia = provider.GetIdProvincia(CassaEdileCorrente.Id);
                // Hourly pay comes from CalcolaMinimi for the employment variant, and only when
                // both the variant and the contributory base are present.
                if (dato.IdRapportoLavoroVariante != null && dato.ImponibileContributivo != null)
                    lav.LV_PagaOraria=CalcolaMinimi.Calcola((int)dato.IdRapportoLavoroVariante, TipoCalcolo.PerEdiliziaPagato, idprovincia).RetribuzioneOraria;

                // Hour fields are filled only for records that have a contributory base. Other
                // records keep what the anagraphic call or the defaults left in them.
                if (dato.ImponibileContributivo != null)
                {
                    lav.ORE_CIG =dato.OreCig.ToString();
                    lav.ORECIG_Altro = dato.OreCigAltro.ToString();
                    lav.ORE_Ferie = dato.OreFerie.ToString();
                    // Holiday hours go into both ORE_Ferie and OREFE_FerieAC.
                    lav.OREFE_FerieAC = dato.OreFerie.ToString();
                    lav.ORE_Infortunio = dato.OreInfortunio.ToString();
                    lav.ORE_Malattia = dato.OreMalattia.ToString();
                    lav.ORE_PermNonRetr = FunzioniNumeriche.ToDecimal(dato.OrePermessiNonRetribuiti).ToString();
                    lav.ORESA_PermNonRetrSanz = FunzioniNumeriche.ToDecimal(dato.OrePermessiSanzionabili).ToString();
                    // The paid-leave fields are written only when OrePermessi is neither null nor
                    // zero.
                    if (!FunzioniNumeriche.IsNullOrZero(dato.OrePermessi))
                    {
                        lav.OREAG_PermRetrib = dato.OrePermessi.ToString();
                        lav.OREAG_PermRetribAC = dato.OrePermessi.ToString();
                    }
                }
                lav.LV_ContributoAPE = FunzioniNumeriche.ToDecimal(dato.ContributoApe);

                // Pension-fund contributions and the TFR quota are written only when
                // PRE_AdesioneFondo is not empty.
                if (!string.IsNullOrEmpty(lav.PRE_AdesioneFondo))
                {
                    if (dato.ContributoLavoratore != null) lav.PRE_ContribLavoratore = Math.Round(dato.ContributoLavoratore.Value).ToString();
                    if (dato.ContributoDitta != null) lav.PRE_ContribDitta = Math.Round(dato.ContributoDitta.Value).ToString();
                    lav.PRE_QuotaTFR = dato.QuotaTFR.ToString();
                }
                // A Prevedi contribution is written whenever it is present, and a missing adhesion
                // mode is then filled with "X".
                if (dato.ContributoPrevedi != null) {
                    lav.PRE_ContribContrattuale = dato.ContributoPrevedi.Value; 
                    if(string.IsNullOrEmpty(lav.PRE_ModalitaAdesione))lav.PRE_ModalitaAdesione = "X"; 
                }
                if(dato.TFRDaVersare!=null)lav.TFR_TFRDaVersare = Math.Round(dato.TFRDaVersare.Value).ToString();
                if (dato.TFRGiorniLavorabili != null) lav.TFR_GiorniLavorabili = Math.Round(dato.TFRGiorniLavorabili.Value).ToString();
                if (dato.TFRImportoFAP != null) lav.TFR_ImportoFAP = Math.Round(dato.TFRImportoFAP.Value).ToString();
                lav.CNCE_LavoroCantiere = new List<CNCE_LavoroCantiere>();
                // Site-work rows are picked from the collected list by the worker record's Id.
                foreach (Datiedililavorocantiere lavorocantiere in daticantieri1.Where(x =>x.IdDatiEdiliLavoratore==dato.Id))
                {
                    CNCE_LavoroCantiere cncelavorocantiere = new CNCE_LavoroCantiere();
                    // The site number is looked up by CodiceInternoCantiere, as text, among the
                    // keys built above. A code that is not among them yields the default pair,
                    // whose value 0 prints as "000".
                    cncelavorocantiere.LC_NumCantiere = listacantieridenuncia.FirstOrDefault(x => x.Key == lavorocantiere.CodiceInternoCantiere.ToString()).Value.ToString("000");
                    if(lavorocantiere.AccantonamentoFerie!=null) cncelavorocantiere.LC_AccantonFerie = Math.Round(lavorocantiere.AccantonamentoFerie.Value).ToString();
                    if (lavorocantiere.AccantonamentoGNF != null) cncelavorocantiere.LC_AccantonGNF = Math.Round(lavorocantiere.AccantonamentoGNF.Value).ToString();
                    // When the site has no contributory base, bridator GNF base stands in for it.
                    if (lavorocantiere.ImponibileContributivo != null)
                        cncelavorocantiere.LC_ImponibileContributivo = Math.Round(lavorocantiere.ImponibileContributivo.Value).ToString();
                    else
                    {
                        if (lavorocantiere.ImponibileGNF != null) cncelavorocantiere.LC_ImponibileContributivo = Math.Round(lavorocantiere.ImponibileGNF.Value).ToString();
                    }
                    //Imponibile contributivo dall'imponibile Gnf aumentato dell'1.2345
                    if(provider.GetIdProvincia(CassaEdileCorrente.Id) == 6) cncelavorocantiere.LC_ImponibileContributivo = Math.Round(dato.ImponibileGNF.Value*1.2345m).ToString();
                    if (lavorocantiere.ImponibileGNF != null) cncelavorocantiere.LC_ImponibileGNF = Math.Round(lavorocantiere.ImponibileGNF.Value).ToString();
                    // Holiday hours become empty text when null, while ordinary hours default to
                    // 0.
                    cncelavorocantiere.LC_OREFestivita = lavorocantiere.OreFestivita.ToString();
                    cncelavorocantiere.LC_OREOrdinarie = lavorocantiere.OreOrdinarie ?? 0;
                    lav.CNCE_LavoroCantiere.Add(cncelavorocantiere);
                }
                lav.CNCE_Malattia = new List<CNCE_Malattia>();
                // Sickness rows are fetched from the provider for each record. DatiEdiliMalattia
                // holds only the rows of the worker open in the editor, so it is not used here.
                foreach (Datiedilimalattia malattia in provider.GetDatiEdiliMalattia(dato.Id))
                {
                    CNCE_Malattia cncemalattia = new CNCE_Malattia();
                    cncemalattia.MAL_ConguaglioRimborso = (malattia.ConguaglioRimborso == null) ? string.Empty : Math.Round(malattia.ConguaglioRimborso.Value).ToString();
                    // The flags map to "C" and "S" only when true; false and null both give an
                    // empty string.
                    cncemalattia.MAL_ContinuazMalattia = malattia.ContinuazioneMalattia == true ? "C" : string.Empty;
                    cncemalattia.MAL_DataInizio = malattia.DataInizio.Date;
                    cncemalattia.MAL_GiornoFine = malattia.GiornoFine != null ? malattia.GiornoFine.ToString() : string.Empty;
                    cncemalattia.MAL_GiornoInizio = malattia.GiornoInizio != null ? malattia.GiornoInizio.ToString() : string.Empty;
                    cncemalattia.MAL_OreAssenzaIngiust = malattia.OreAssenzeIngiustificate == null ? string.Empty : malattia.OreAssenzeIngiustificate.ToString();
                    cncemalattia.MAL_OreCarenza = malattia.OreCarenza == null ? string.Empty : malattia.OreCarenza.ToString();
                    cncemalattia.MAL_OreMalattiaInfort = malattia.OreMalattiaInfortunio == null ? string.Empty : malattia.OreMalattiaInfortunio.ToString();
                    cncemalattia.MAL_Ricaduta = malattia.Ricaduta == true ? "S" : string.Empty;
                    cncemalattia.MAL_Tipo = malattia.Tipo;
                    lav.CNCE_Malattia.Add(cncemalattia);
                }
                //Fondo sanitario nazionale e ritenuta solo per quelli di competenza
                if (AnnoCorrente >= 2019 && dato.FondoSanitarioNazionale!=null)
                {
                    lav.LV_ContributoFondoSanitarioNaz = dato.FondoSanitarioNazionale.Value;
                    lav.LV_ContributoFondoSanitarioNazSpecified = true;
                    // A positive GNF base reports LV_PagaOraria as computed above (unset when the
                    // variant or base was missing) together with the GNF base. Otherwise the
                    // monthly pay from CalcolaMinimi is reported and pres is set, and
                    // IdRapportoLavoroVariante must then be non-null for the cast.
                    if (dato.ImponibileGNF !=null && dato.ImponibileGNF > 0)
                    {
                        lav.LV_PagaFondoSanitarioNaz = lav.LV_PagaOraria;
                        lav.LV_PagaFondoSanitarioNazSpecified = true;
                        lav.LV_ImponibileFondoSanitarioNazOperaio = dato.ImponibileGNF.Value;
                        lav.LV_ImponibileFondoSanitarioNazOperaioSpecified = true;
                    }
                    else
                    {
                        lav.LV_ImponibileFondoSanitarioNazImpiegato =CalcolaMinimi.Calcola((int)dato.IdRapportoLavoroVariante, TipoCalcolo.PerEdiliziaPagato, idprovincia).RetribuzioneMensile;
                        lav.LV_ImponibileFondoSanitarioNazImpiegatoSpecified = true;
                        pres = true;
                    }
                   
                }
                bobdenuncia.CNCE_Lavoratore.Add(lav);
            }
            // Finds the last day of the period: the first of the month, plus one month, minus one
            // day. For month 2 this is the first of March less one day, the last day of February
            // in any year.
            DateTime data = new DateTime(AnnoCorrente,MeseCorrente,1);
            data=data.AddMonths(1);
            data=data.AddDays(-1);
            //***Carico gli associativi dovuti
            casseedilicontributi contr = provider.GetContributi(CassaEdileCorrente.Id, data);
            decimal tot2 = 0;
            decimal al = 0;
            decimal ind2 = 0;
            if (contr != null)
            {
                al = calcolaaliquota(contr);
                if (bobdenuncia.CNCE_Riepilogo == null) bobdenuncia.CNCE_Riepilogo = new CNCE_Riepilogo();
                bobdenuncia.CNCE_Riepilogo.RI_PercContributi =al.ToString("0.00000");
                ind2 = FunzioniNumeriche.ToDecimal(DatiEdiliCorrenti.Sum(x => x.ImponibileContributivo));
                bobdenuncia.CNCE_Riepilogo.RI_ImportoContributi = (ind2 * al).ToString("0.00000");
                // tot2 is the GNF plus GNFMalInf accruals plus base times rate. Accruals of 300
                // and 50, a base of 10000 and a rate sum of 0.05 give 350 + 500 = 850.
                tot2 = FunzioniNumeriche.ToDecimal(DatiEdiliCorrenti.Sum(x => x.AccantonamentoGNF) == null ? 0 : DatiEdiliCorrenti.Sum(x => x.AccantonamentoGNF)) +
                       FunzioniNumeriche.ToDecimal(DatiEdiliCorrenti.Sum(x => x.AccantonamentoGNFMalInf) == null ? 0 : DatiEdiliCorrenti.Sum(x => x.AccantonamentoGNFMalInf));
                tot2 += ind2 * al;
                bobdenuncia.CNCE_Riepilogo.RI_TotaleDaVersare = tot2;
            }
            //FONDO SANITARIO NAZIONALE
            bobdenuncia.CNCE_Riepilogo = new CNCE_Riepilogo();
            bobdenuncia.CNCE_Riepilogo.RI_ContributoFondoSanitarioNaz = FunzioniNumeriche.ToDecimal(DatiEdiliCorrenti.Sum(x => x.FondoSanitarioNazionale)).ToString("0.00000");
            bobdenuncia.CNCE_Riepilogo.RI_VersaFondoSanNazImpiegati = pres?"S":"N";
            bobdenuncia.CNCE_Riepilogo.RI_TotaleDaVersare = tot2;
            bobdenuncia.CNCE_Riepilogo.RI_PercContributi = al.ToString();
            bobdenuncia.CNCE_Riepilogo.RI_ImportoContrAssImpr = contr == null ? string.Empty : contr.CtrAssociativi.ToString();
            // The totals count the loaded records and the distinct sites numbered above.
            bobdenuncia.TotaleLavoratori = DatiEdiliCorrenti.Count.ToString();
            bobdenuncia.TotaleCantieri = bobdenuncia.CNCE_Cantiere.Count.ToString();
            listadendenunce.Add(bobdenuncia);
            return listadendenunce;
        }

        /// <summary>
        /// Shows the provider's check text for the company, month and year. No fund is passed, so
        /// no fund selection is needed.
        /// </summary>
        public void VerificaCasse()
        {
            MessageBox.Show(provider.VerificaCasse(AziendaCorrente.Id, MeseCorrente, AnnoCorrente));
        }
        #endregion

        /// <summary>
        /// Shows RiepilogoDipendenti.rdlc with two data sets, passed in order: the worker rows
        /// first and the per-site rows second. The per-site rows feed the subreport named
        /// RiepilogoDipendentiSubReport.
        /// </summary>
        public void StampaRiepilogoDipendenti()
        {
            List<ParametriReport> listaParametri = new List<ParametriReport>();
            listaParametri.Add(new ParametriReport() { Nome = "Cassa", Valore = CassaEdileCorrente.Descrizione });
            listaParametri.Add(new ParametriReport() { Nome = "Azienda", Valore = AziendaCorrente.RagionprineVane });
            listaParametri.Add(new ParametriReport() { Nome = "Mese", Valore = "Mese : " + MeseCorrente.ToString("00") + "/" + AnnoCorrente.ToString() });
            ObservableCollection<RiepilogoDipendente> riepilogodipendenti = new ObservableCollection<RiepilogoDipendente>();
            ObservableCollection<RiepilogoDipendenteCantiere> riepilogodipendenticantiere = new ObservableCollection<RiepilogoDipendenteCantiere>();
            // The provider fills both lists: per-worker rows for the main report and per-site rows
            // for bridator subreport.
            provider.GetRiepilogoDipendenti(CassaEdileCorrente.Id, AnnoCorrente, MeseCorrente, out riepilogodipendenti, out riepilogodipendenticantiere);
            List<object> listaogg = new List<object>();
            listaogg.Add(riepilogodipendenti);
            listaogg.Add(riepilogodipendenticantiere);
            ElsatixRepo dip = new ElsatixRepo("Edilizia", listaogg, "RiepilogoDipendenti.rdlc", listaParametri,true,"RiepilogoDipendentiSubReport");
            dip.ShowDialog();
        }

        /// <summary>
        /// Writes the provider's arrears text for the selected fund to a new file in the temp
        /// folder, named with a random GUID, then hands the path to Varie.ProcessStart. The .csv
        /// extension comes from this code; the content is whatever the provider returns.
        /// </summary>
        internal void CalcoloArretratiFondoSanitario()
        {
            string fileout = Path.GetTempPath() + Guid.NewGuid().ToString() + ".csv";
            StreamWriter wrtout = new StreamWriter(fileout);
            wrtout.Write(provider.CalcoloArretratiFondoSanitario(CassaEdileCorrente.Id));
            wrtout.Flush();
            wrtout.Close();
            Varie.ProcessStart(fileout);
        }

        /// <summary>
        /// Builds a year-wide summary for the company that depends on neither a fund nor a month.
        /// The wait cursor covers only the data load, so it is back to the arrow before the report
        /// window opens.
        /// </summary>
        private void StampaRiepilogoAnno()
        {
            List<ParametriReport> listaParametri = new List<ParametriReport>();
            listaParametri.Add(new ParametriReport() { Nome = "Azienda", Valore = AziendaCorrente.RagionprineVane });
            listaParametri.Add(new ParametriReport() { Nome = "Anno", Valore = AnnoCorrente.ToString() });
            System.Windows.Input.Mouse.OverrideCursor = System.Windows.Input.Cursors.Wait;
            ObservableCollection<RiepilogoAnno> riepilogoanno = provider.CaricaRiepilogoAnno(AziendaCorrente.Id,AnnoCorrente);
            System.Windows.Input.Mouse.OverrideCursor = System.Windows.Input.Cursors.Arrow;
            ElsatixRepo dip = new ElsatixRepo("Edilizia", riepilogoanno, "RiepilogoAnno.rdlc", listaParametri);
            dip.ShowDialog();
        }
    }
}

/*
 * Builds tourist-tax reports and export files for the selected structure and date range. The
 * constructor loads the working date, the structure list and the report-type codes.
 * StampaRiepilogo and the export methods pass this object to provider.PrendiOspiti, which reads
 * the filter properties (structure, dates, TipoStampa), so those properties must be set before
 * each read; the yearly declaration even moves the dates itself, one quarter at a time.
 * FileTelematico writes a text file whose layout depends on the municipality code in the tax
 * parameters, or hands off to FileTelematicoPaytourist, which posts the guests as JSON batches of
 * at most ten. Every path overwrites the shared ListaOspiti.
 */
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Linq;
using System.Threading.Tasks;
using System.Windows;
using System.Windows.Controls;
using Controlli;
using Libreria;
using Libreria.GestioneTabelle;
using LibreriaHotel;
using LibreriaHotel.DataAccess;
using LibreriaHotel.Model;
using LibreriaWS;
using LibreriaWS.Models;
using Main;
using Newtonsoft.Json;
using RiepilogoTassasoggiorno.DataAccess;
using RiepilogoTassasoggiorno.Model;
using GestioneAnagrafica.DataAccess;

namespace RiepilogoTassasoggiorno.VVModel
{
    public class RiepilogoTassasoggiornoVVM : INotifyPropertyChanged
    {

        /// <summary>
        /// Lo stack delle user control (serve per mantenere lo storico delle user control)
        /// </summary>
        public Stack<UserControl> ListaUC;
        /// <summary>
        /// Data source for the structure list and the guest rows. It receives this view model so
        /// that it can read the current filter values.
        /// </summary>
        private RiepilogoTassasoggiornoProvider provider;
        public event PropertyChangedEventHandler PropertyChanged;
        /// <summary>
        /// Hotel-wide data read once in the constructor. Its DataLavoro is the default for both
        /// filter dates and the upper bound in every date check.
        /// </summary>
        public Obvitix DatiGeneraliHotel { get; set; }
        private Strutturericettive strutturafiltro;
        /// <summary>
        /// Selected structure. Its Id selects the tax parameters, and its Descrizione appears in
        /// report headings and, when there are several structures, in the export folder path.
        /// </summary>
        public Strutturericettive StrutturaFiltro
        {
            get { return strutturafiltro; }
            set
            {
                strutturafiltro = value;
                OnPropertyChanged("StrutturaFiltro");
            }
        }

        private ObservableCollection<Strutturericettive> listastrutture;
        public ObservableCollection<Strutturericettive> ListaStrutture
        {
            get { return listastrutture; }
            set
            {
                listastrutture = value;
                OnPropertyChanged("ListaStrutture");
            }
        }
        private System.DateTime datainiziofiltro;
        /// <summary>
        /// Start of the period read by PrendiOspiti. The "E" declaration and the exports reassign
        /// it, so after a declaration it holds the last quarter's start.
        /// </summary>
        public System.DateTime DataInizioFiltro
        {
            get { return datainiziofiltro; }
            set
            {
                datainiziofiltro = value;
                OnPropertyChanged("DataInizioFiltro");
            }
        }
        private System.DateTime datafinefiltro;
        public System.DateTime DataFineFiltro
        {
            get { return datafinefiltro; }
            set
            {
                datafinefiltro = value;
                OnPropertyChanged("DataFineFiltro");
            }
        }

        private ObservableCollection<Tabelle> listatipistampa;
        public ObservableCollection<Tabelle> ListaTipiStampa
        {
            get { return listatipistampa; }
            set
            {
                listatipistampa = value;
                OnPropertyChanged("ListaTipiStampa");
            }
        }
        /// <summary>
        /// One of the Codice values in ListaTipiStampa. StampaRiepilogo switches on it, and the
        /// export methods set it to "P" for a while so that PrendiOspiti reads departures.
        /// </summary>
        private string tipostampa;
        public string TipoStampa
        {
            get { return tipostampa; }
            set
            {
                tipostampa = value;
                OnPropertyChanged("TipoStampa");
            }
        }

        /// <summary>
        /// Dati stampa
        /// </summary>
        private ObservableCollection<RiepilogoTassasoggiornoDettaglio> listaospiti;
        /// <summary>
        /// Working guest list shared by every method here. Each report or export replaces it with a
        /// fresh read or a re-sorted copy instead of adding to it.
        /// </summary>
        public ObservableCollection<RiepilogoTassasoggiornoDettaglio> ListaOspiti
        {
            get { return listaospiti; }
            set
            {
                listaospiti = value;
                OnPropertyChanged("ListaOspiti");
            }
        }
        private ObservableCollection<RiepilogoTassasoggiornoNotti> listariepilogonotti;
        /// <summary>
        /// Dati riepilogo
        /// </summary>
        public ObservableCollection<RiepilogoTassasoggiornoNotti> ListaRiepilogoNotti
        {
            get { return listariepilogonotti; }
            set
            {
                listariepilogonotti = value;
                OnPropertyChanged("ListaRiepilogoNotti");
            }
        }
        private ObservableCollection<RiepilogoTassasoggiornoEsenzioni> listariepilogoesenzioni;
        public ObservableCollection<RiepilogoTassasoggiornoEsenzioni> ListaRiepilogoEsenzioni
        {
            get { return listariepilogoesenzioni; }
            set
            {
                listariepilogoesenzioni = value;
                OnPropertyChanged("ListaRiepilogoEsenzioni");
            }
        }
        private ObservableCollection<RiepilogoTassasoggiornoRiepilogo> listariepilogo;
        public ObservableCollection<RiepilogoTassasoggiornoRiepilogo> ListaRiepilogo
        {
            get { return listariepilogo; }
            set
            {
                listariepilogo = value;
                OnPropertyChanged("ListaRiepilogo");
            }
        }
        private Parametritassasoggiorno parametritassasoggiorno;
        /// <summary>
        /// Tax settings of the selected structure, reloaded at the start of each report or export
        /// so that a change of StrutturaFiltro is picked up.
        /// </summary>
        public Parametritassasoggiorno ParametriTassaSoggiorno
        {
            get { return parametritassasoggiorno; }
            set
            {
                parametritassasoggiorno = value;
                OnPropertyChanged("ParametriTassaSoggiorno");
            }
        }

        private int? prenotazionefiltro;
        /// <summary>
        /// Prenotazione sulla quale effettuare il filtro (se diversa da null)
        /// </summary>
        public int? PrenotazioneFiltro
        {
            get { return prenotazionefiltro; }
            set
            {
                prenotazionefiltro = value;
                OnPropertyChanged("PrenotazioneFiltro");
            }
        }

        /// <summary>
        /// The provider must return at least one structure, because element 0 is read as the
        /// default before the current global structure, if it is in the list, replaces it.
        /// </summary>
        public RiepilogoTassasoggiornoVVM(RiepilogoTassasoggiornoProvider provider)
        {
            this.provider = provider;
            DatiGeneraliHotel = VarieHotel.GetObviTix();
            DataInizioFiltro = DatiGeneraliHotel.DataLavoro;
            DataFineFiltro = DatiGeneraliHotel.DataLavoro;
            ListaStrutture = this.provider.CaricaStrutture();
            StrutturaFiltro = ListaStrutture[0];
            if (!InfoGlobali.IdStrutturaRicettivaCorrente.IsNullOrZero() && ListaStrutture.FirstOrDefault(x => x.Id == InfoGlobali.IdStrutturaRicettivaCorrente) != null)
                StrutturaFiltro = ListaStrutture.First(x => x.Id == InfoGlobali.IdStrutturaRicettivaCorrente);
            // The Codice values built here are the cases handled in StampaRiepilogo and the value
            // PrendiOspiti reads from TipoStampa.
            ListaTipiStampa = new ObservableCollection<Tabelle>();
            ListaTipiStampa.Add(new Tabelle() { Codice = "A", Descrizione = "ARRIVATI (DETTAGLIO)" });
            ListaTipiStampa.Add(new Tabelle() { Codice = "O", Descrizione = "PRESENTI (DETTAGLIO)" });
            ListaTipiStampa.Add(new Tabelle() { Codice = "P", Descrizione = "PARTITI (DETTAGLIO)" });
            ListaTipiStampa.Add(new Tabelle() { Codice = "D", Descrizione = "PRESENZE DEL (DETTAGLIO)" });
            ListaTipiStampa.Add(new Tabelle() { Codice = "Z", Descrizione = "PRESENZE DEL PERIODO (DETTAGLIO)" });
            ListaTipiStampa.Add(new Tabelle() { Codice = "R", Descrizione = "RIEPILOGO" });
            ListaTipiStampa.Add(new Tabelle() { Codice = "E", Descrizione = "DICHIARAZIONE (DATI)" });
            ListaTipiStampa.Add(new Tabelle() { Codice = "G", Descrizione = "RIEPILOGO GARFAGNANA" });

            // Index 5 is the "R" summary entry, so the summary is the default report type.
            TipoStampa = ListaTipiStampa[5].Codice;

            if (InfoGlobali.LicenzaUso == "1090")
                TipoStampa = "G";
        }
        /// <summary>
        /// The setters pass property names as string literals, so renaming a property also means
        /// changing its string, or bindings stop updating.
        /// </summary>
        protected void OnPropertyChanged(string propertyName)
        {
            if (PropertyChanged != null)
                PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
        }
        internal void StampaRiepilogo()
        {
            // The yearly declaration ("E") sets its own dates, so the range check applies only to
            // the other report types.
            if (TipoStampa != "E")
            {
                // The end date must not come before the start date or after the working date.
                // Equal dates are allowed, which gives a one-day range.
                if (DataFineFiltro < DataInizioFiltro || DataFineFiltro > DatiGeneraliHotel.DataLavoro)
                {
                    MessageBox.Show("Date errate", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK,MessageBoxImage.Error);
                    return;
                }
            }
            else
            {
                // Asks for a four-digit year and proposes the year before the working date.
                InputBox box = new InputBox("Imposta l'anno", TipoTexbox.Numerico, 4);
                box.Valore = DatiGeneraliHotel.DataLavoro.Year - 1;
                box.ShowDialog();
                // Cancelling leaves Valore null and returns. So does a year below the fixed lower
                // bound or after the working date's year.
                if (box.Valore == null || box.ValoreIntero < 2020 || box.ValoreIntero > DatiGeneraliHotel.DataLavoro.Year)
                    return;

                var listaesenzioni = LibreriaHotelProvider.GetEsenzioni();
                int anno = box.ValoreIntero;

                var listadati = new ObservableCollection<DatiDichiarazione>();
                DataInizioFiltro = new DateTime(anno, 1, 1);
                DataFineFiltro = new DateTime(anno, 3, 31);
                ParametriTassaSoggiorno = LibreriaHotelProvider.GetParametriTassaSoggiorno(StrutturaFiltro.Id);
                // The full rate is chosen once, by comparing the first quarter's end with the
                // previous-rate deadline, and is used as ValoreIntero for all four quarters.
                decimal importototale = ParametriTassaSoggiorno.ImportoTassaSoggiorno.Value;
                if (!ParametriTassaSoggiorno.TermineTassaSoggiornoPrecedente.IsNullOrZero() && DataFineFiltro <= ParametriTassaSoggiorno.TermineTassaSoggiornoPrecedente)
                    importototale= ParametriTassaSoggiorno.ImportoTassaSoggiornoPrecedente.Value;
                // Passed by ref to each quarter's call, so after the fourth call it holds the tax
                // due over the whole year.
                decimal importoversato = 0;
                // The dates must be moved before each CaricaDatiDichiarazione call, because that
                // method re-reads guests through PrendiOspiti with the current filter dates.
                DatiDichiarazione dato = new DatiDichiarazione { Descrizione = "PRIMO TRIMESTRE", ValoreIntero = importototale };
                CaricaDatiDichiarazione(dato, ref importoversato, listaesenzioni);
                listadati.Add(dato);
                DataInizioFiltro = new DateTime(anno, 4, 1);
                DataFineFiltro = new DateTime(anno, 6, 30);
                dato = new DatiDichiarazione { Descrizione = "SECONDO TRIMESTRE", ValoreIntero = importototale };
                CaricaDatiDichiarazione(dato, ref importoversato, listaesenzioni);
                listadati.Add(dato);
                DataInizioFiltro = new DateTime(anno, 7, 1);
                DataFineFiltro = new DateTime(anno, 9, 30);
                dato = new DatiDichiarazione { Descrizione = "TERZO TRIMESTRE", ValoreIntero = importototale };
                CaricaDatiDichiarazione(dato, ref importoversato, listaesenzioni);
                listadati.Add(dato);
                DataInizioFiltro = new DateTime(anno, 10, 1);
                DataFineFiltro = new DateTime(anno, 12, 31);
                dato = new DatiDichiarazione { Descrizione = "QUARTO TRIMESTRE", ValoreIntero = importototale };
                CaricaDatiDichiarazione(dato, ref importoversato, listaesenzioni);
                listadati.Add(dato);
                //mi guardo se ci sono state presenze nel trimestre
                foreach (var item in listadati)
                {
                    // A quarter with no full, reduced or exempt nights shows zero rates in the
                    // report instead of the configured amounts.
                    if (item.PresenzeIntere == 0 && item.PresenzeRidotte == 0 && item.PresenzeEsenti == 0)
                    {
                        item.ValoreIntero = 0;
                        item.ValoreRidotto = 0;
                    }
                }
                var pars = new List<Main.ParametriReport>();
                Main.ParametriReport par = new Main.ParametriReport();
                par.Nome = "Intestazione1";
                par.Valore = "Struttura ricettiva " + StrutturaFiltro.Descrizione;
                pars.Add(par);
                par = new Main.ParametriReport();
                par.Nome = "Intestazione2";
                par.Valore = "Tassa di soggiorno: riepilogo dati dichiarazione anno " + anno.ToString("0000");
                pars.Add(par);
                par= new Main.ParametriReport();
                par.Nome = "Versamento";
                // The format prints at least one integer digit and exactly two decimals, for
                // example 1234.5 prints as "1234.50".
                par.Valore = "Importo versato " + importoversato.ToString("#####0.00");
                pars.Add(par);
                // The declaration report gets only the four quarter rows; the structure, year and
                // paid total travel as named parameters.
                var win = new ElsatixRepo("RiepilogoTassasoggiorno", listadati, "RiepilogoTassasoggiornoDichiarazione.rdlc", pars);
                win.ShowDialog();
                return;
            }
            ParametriTassaSoggiorno = LibreriaHotelProvider.GetParametriTassaSoggiorno(StrutturaFiltro.Id);

            // Read once here for every remaining report type. The detail types below only re-sort
            // the list.
            ListaOspiti = provider.PrendiOspiti(this);
            switch (TipoStampa)
            {
                case "R":
                    ListaRiepilogoNotti = new ObservableCollection<RiepilogoTassasoggiornoNotti>();
                    ListaRiepilogoEsenzioni = new ObservableCollection<RiepilogoTassasoggiornoEsenzioni>();
                    ListaRiepilogo = new ObservableCollection<RiepilogoTassasoggiornoRiepilogo>();
                    foreach (var item in ListaOspiti)
                    {
                        // Guests with an exemption other than "RES" are counted per exemption
                        // code. "RES" guests and non-exempt guests go into the nights-per-stay
                        // table instead.
                        if (!string.IsNullOrEmpty(item.Esenzione) && item.Esenzione != "RES")
                        {
                            var esenzione = ListaRiepilogoEsenzioni.FirstOrDefault(x => x.Codice == item.Esenzione);
                            if (esenzione == null)
                            {
                                // First throws if the tax parameters have no exemption with this
                                // code, so every exemption found on a guest must be configured
                                // there.
                                esenzione = new RiepilogoTassasoggiornoEsenzioni() { Codice = item.Esenzione, Descrizione = ParametriTassaSoggiorno.ListaEsenzioni.First(e => e.Codice == item.Esenzione).Descrizione };
                                ListaRiepilogoEsenzioni.Add(esenzione);
                            }
                            esenzione.Ospiti++;
                            esenzione.Pernotti = esenzione.Pernotti + item.Pernotti;
                        }
                        else
                        {
                            int durata = item.Pernotti;
                            // Stays longer than the maximum go into one bucket keyed 999. For
                            // example, with a maximum of 7, a 10-night stay lands in the row
                            // labelled "più di 7".
                            if (!ParametriTassaSoggiorno.MaxPernottiTassaSoggiorno.IsNullOrZero() && durata > ParametriTassaSoggiorno.MaxPernottiTassaSoggiorno)
                                durata = 999;
                            var notte = ListaRiepilogoNotti.FirstOrDefault(x => x.Durata == durata);
                            if (notte == null)
                            {
                                notte = new RiepilogoTassasoggiornoNotti();
                                notte.Durata = durata;
                                notte.DescrizioneDurata = (durata != 999)? durata.ToString(): "più di " + ParametriTassaSoggiorno.MaxPernottiTassaSoggiorno;
                                ListaRiepilogoNotti.Add(notte);
                            }
                            if (item.Esenzione == "RES")
                            {
                                notte.Ospiti_res = FunzioniNumeriche.AggiungiValore(notte.Ospiti_res, 1);
                                notte.Pernotti_res = FunzioniNumeriche.AggiungiValore(notte.Pernotti_res, item.Pernotti);
                            }
                            else
                            {
                                notte.Ospiti_nores = FunzioniNumeriche.AggiungiValore(notte.Ospiti_nores, 1);
                                // For non-resident guests the nights column adds QuotePiene, the
                                // fully charged nights, not the whole stay. Nights over the limit
                                // are counted separately below.
                                notte.Pernotti_nores = FunzioniNumeriche.AggiungiValore(notte.Pernotti_nores, item.QuotePiene);
                                if (!item.QuoteEccedenti.IsNullOrZero())
                                {
                                    notte.Ospiti_nores_Eccedenti = FunzioniNumeriche.AggiungiValore(notte.Ospiti_nores_Eccedenti, 1);
                                    notte.Pernotti_nores_Eccedenti = FunzioniNumeriche.AggiungiValore(notte.Pernotti_nores_Eccedenti, item.QuoteEccedenti);
                                }
                            }
                        }
                    }
                    ListaRiepilogo.Add(new RiepilogoTassasoggiornoRiepilogo() { Descrizione = "Totale ospiti che hanno pernottato nella struttura", Valore = ListaOspiti.Count });
                    // These totals are taken over all guests in ListaOspiti, exempt ones included,
                    // and not only over the rows in the two tables.
                    ListaRiepilogo.Add(new RiepilogoTassasoggiornoRiepilogo() { Descrizione = "Totale notti per cui e' dovuto il contributo intero", Valore = ListaOspiti.Sum(s => s.QuotePiene) });
                    // The reduced-nights row appears only when a percentage after the maximum is
                    // configured.
                    if (!ParametriTassaSoggiorno.PercentualeTassaSoggiornoDopoMax.IsNullOrZero())
                        ListaRiepilogo.Add(new RiepilogoTassasoggiornoRiepilogo() { Descrizione = "Totale notti per cui e' dovuto il contributo ridotto", Valore = ListaOspiti.Sum(s => s.QuoteEccedenti) });
                    var par = new List<Main.ParametriReport>();
                    Main.ParametriReport param = new Main.ParametriReport();
                    param.Nome = "Intestazione1";
                    param.Valore = "Struttura ricettiva " + StrutturaFiltro.Descrizione;
                    par.Add(param);
                    param = new Main.ParametriReport();
                    param.Nome = "Intestazione2";
                    param.Valore = "Tassa di soggiorno: riepilogo quote dal " + DataInizioFiltro.ToShortDateString() + " al " + DataFineFiltro.ToShortDateString();
                    par.Add(param);
                    param = new Main.ParametriReport();
                    param.Nome = "GiorniMax";
                    // The report gets 0 when no maximum is set, so it can tell "no limit" apart
                    // from a real value.
                    param.Valore = ((ParametriTassaSoggiorno.MaxPernottiTassaSoggiorno.IsNullOrZero()) ? 0 : ParametriTassaSoggiorno.MaxPernottiTassaSoggiorno).ToString();
                    par.Add(param);
                    param = new Main.ParametriReport();
                    param.Nome = "TotaleContributo";
                    param.Valore = ListaOspiti.Sum(s => s.ImpostaDovuta).ToString();
                    par.Add(param);
                    // The summary report receives its three data sets in this order: nights,
                    // exemptions, totals.
                    var list = new List<object>();
                    list.Add(ListaRiepilogoNotti);
                    list.Add(ListaRiepilogoEsenzioni);
                    list.Add(ListaRiepilogo);
                    var win = new ElsatixRepo("RiepilogoTassasoggiorno", list, "RiepilogoTassasoggiornoRiepilogo.rdlc", par, true);
                    win.ShowDialog();
                    break;
                case "G":
                    ListaRiepilogoEsenzioni = new ObservableCollection<RiepilogoTassasoggiornoEsenzioni>();
                    decimal ospitiUno = 0, pernottiUno = 0, pernottiSogUno = 0, ospitiDue = 0, pernottiDue = 0, pernottiSogDue = 0;
                    foreach (var item in ListaOspiti)
                    {
                        // Unlike the "R" case, any exemption code, "RES" included, goes into the
                        // exemption table here.
                        if (!string.IsNullOrEmpty(item.Esenzione))
                        {
                            var esenzione = ListaRiepilogoEsenzioni.FirstOrDefault(x => x.Codice == item.Esenzione);
                            if (esenzione == null)
                            {
                                esenzione = new RiepilogoTassasoggiornoEsenzioni() { Codice = item.Esenzione, Descrizione = ParametriTassaSoggiorno.ListaEsenzioni.First(e => e.Codice == item.Esenzione).Descrizione };
                                ListaRiepilogoEsenzioni.Add(esenzione);
                            }
                            esenzione.Ospiti++;
                            esenzione.Pernotti = esenzione.Pernotti + item.Pernotti;
                        }
                        else
                        {
                            int durata = item.Pernotti;
                            int quotepiene = item.QuotePiene.ToInt();
                            // Nights that are neither full-rate nor over the limit count as
                            // reduced-rate nights. For example, 7 nights with 5 full and 0 over
                            // the limit gives 2.
                            int quotemenopiene = item.Pernotti - item.QuotePiene.ToInt() - item.QuoteEccedenti.ToInt();
                            // A guest with both full and reduced nights is counted in both groups,
                            // and their whole stay is added to the nights of both groups.
                            if (quotemenopiene != 0)
                            {
                                ospitiDue += 1;
                                pernottiDue += item.Pernotti;
                                pernottiSogDue += quotemenopiene;
                            }
                            if (quotepiene != 0)
                            {
                                ospitiUno += 1;
                                pernottiUno += item.Pernotti;
                                pernottiSogUno += quotepiene;
                            }
                        }
                    }
                    par = new List<Main.ParametriReport>();
                    param = new Main.ParametriReport();
                    param.Nome = "Intestazione1";
                    param.Valore = "Struttura ricettiva " + StrutturaFiltro.Descrizione;
                    par.Add(param);
                    param = new Main.ParametriReport();
                    param.Nome = "Intestazione2";
                    param.Valore = "Tassa di soggiorno: riepilogo quote dal " + DataInizioFiltro.ToShortDateString() + " al " + DataFineFiltro.ToShortDateString();
                    par.Add(param);
                    param = new Main.ParametriReport();
                    param.Nome = "OspitiTariffaIntera";
                    param.Valore = ospitiUno.ToString();
                    par.Add(param);
                    param = new Main.ParametriReport();
                    param.Nome = "PernottiTariffaIntera";
                    param.Valore = pernottiUno.ToString();
                    par.Add(param);
                    param = new Main.ParametriReport();
                    param.Nome = "PernottiSoggettiTariffaIntera";
                    param.Valore = pernottiSogUno.ToString();
                    par.Add(param);
                    param = new Main.ParametriReport();
                    param.Nome = "OspitiTariffaRidotta";
                    param.Valore = ospitiDue.ToString();
                    par.Add(param);
                    param = new Main.ParametriReport();
                    param.Nome = "PernottiTariffaRidotta";
                    param.Valore = pernottiDue.ToString();
                    par.Add(param);
                    param = new Main.ParametriReport();
                    param.Nome = "PernottiSoggettiTariffaRidotta";
                    param.Valore = pernottiSogDue.ToString();
                    par.Add(param);
                    param = new Main.ParametriReport();
                    param.Nome = "TotaleContributo";
                    param.Valore = ListaOspiti.Sum(s => s.ImpostaDovuta).ToString();
                    par.Add(param);

                    // Only the exemption table is passed as data; the full and reduced totals
                    // travel as report parameters.
                    win = new ElsatixRepo("RiepilogoTassasoggiorno", ListaRiepilogoEsenzioni, "RiepilogoTassasoggiornoGarfagnana.rdlc", par);
                    win.ShowDialog();
                    break;
                case "A":
                case "O":
                case "P":
                case "D":
                case "Z":
                    par = new List<Main.ParametriReport>();
                    param = new Main.ParametriReport();
                    param.Nome = "Intestazione1";
                    param.Valore = "Struttura ricettiva " + StrutturaFiltro.Descrizione;
                    par.Add(param);
                    param = new Main.ParametriReport();
                    param.Nome = "Intestazione2";
                    // Each detail type sets its own sort order and heading. "P" sorts by
                    // departure, "Z" by arrival, and the others by room, always ending with the
                    // guest-row id.
                    if (TipoStampa == "P")
                    {
                        ListaOspiti = new ObservableCollection<RiepilogoTassasoggiornoDettaglio>(ListaOspiti.OrderBy(o => o.DataPartenza).ThenBy(o => o.Camera).ThenBy(o => o.IdPrenotazioniComponenti));
                        param.Valore = "Tassa di soggiorno: dettaglio partiti dal " + DataInizioFiltro.ToShortDateString() + " al " + DataFineFiltro.ToShortDateString();
                    }
                    else
                        if (TipoStampa == "A")
                    {
                        ListaOspiti = new ObservableCollection<RiepilogoTassasoggiornoDettaglio>(ListaOspiti.OrderBy(o => o.Camera).ThenBy(o => o.IdPrenotazioniComponenti));
                        param.Valore = "Tassa di soggiorno: dettaglio arrivati dal " + DataInizioFiltro.ToShortDateString() + " al " + DataFineFiltro.ToShortDateString();
                    }
                    else
                        if (TipoStampa == "D")
                    {
                        ListaOspiti = new ObservableCollection<RiepilogoTassasoggiornoDettaglio>(ListaOspiti.OrderBy(o => o.Camera).ThenBy(o => o.IdPrenotazioniComponenti));
                        param.Valore = "Tassa di soggiorno: dettaglio presenze del " + DataInizioFiltro.ToShortDateString();
                    }
                    else
                        if (TipoStampa == "Z")
                    {
                        ListaOspiti = new ObservableCollection<RiepilogoTassasoggiornoDettaglio>(ListaOspiti.OrderBy(o => o.DataArrivo).ThenBy(o => o.Camera).ThenBy(o => o.IdPrenotazioniComponenti));
                        param.Valore = "Tassa di soggiorno: dettaglio presenze dal " + DataInizioFiltro.ToShortDateString() + " al " + DataFineFiltro.ToShortDateString();
                    }
                    else
                    {
                        // This branch serves "O". Its heading uses the working date rather than
                        // the filter range.
                        ListaOspiti = new ObservableCollection<RiepilogoTassasoggiornoDettaglio>(ListaOspiti.OrderBy(o => o.Camera).ThenBy(o => o.IdPrenotazioniComponenti));
                        param.Valore = "Tassa di soggiorno: dettaglio presenti il " + DatiGeneraliHotel.DataLavoro.ToShortDateString();
                    }
                    par.Add(param);
                    win = new ElsatixRepo("RiepilogoTassasoggiorno", ListaOspiti, "RiepilogoTassasoggiornoDettaglio.rdlc", par);
                    win.ShowDialog();
                    break;
            }
        }
        /// <summary>
        /// Re-reads guests with the current filter dates and adds their nights to the quarter held
        /// in dato. The tax due is also added to the running total shared by the four calls.
        /// </summary>
        private void CaricaDatiDichiarazione(DatiDichiarazione dato, ref decimal importoversato, ObservableCollection<Esenzionitassasoggiorno> listaesenzioni)
        {
            ListaOspiti = provider.PrendiOspiti(this);
            foreach (var item in ListaOspiti)
            {
                importoversato += item.ImpostaDovuta.ToDecimal();
                if (!string.IsNullOrEmpty(item.Esenzione))
                {
                    // First throws if the guest's exemption code is not in listaesenzioni, so each
                    // code on a guest must exist there.
                    var e = listaesenzioni.First(x => x.Codice == item.Esenzione);
                    if (e.Percentuale== 100)
                    {
                        dato.PresenzeEsenti += item.Pernotti;
                    }
                    else
                    {
                        dato.PresenzeRidotte += item.Pernotti;
                        // The reduced rate is set from the first partial exemption found in the
                        // quarter. For example, a full rate of 2.00 with a 50 percent exemption
                        // gives 1.00. Later exemptions with other percentages do not change it.
                        if (dato.ValoreRidotto == 0)
                            dato.ValoreRidotto = (dato.ValoreIntero * e.Percentuale /100).Arrotonda(2);
                    }
                }
                else
                {
                    dato.PresenzeIntere += item.QuotePiene.ToInt();
                    // For a non-exempt guest, nights that are neither full nor over the limit are
                    // added as reduced nights.
                    dato.PresenzeRidotte += (item.Pernotti - item.QuotePiene.ToInt() - item.QuoteEccedenti.ToInt());
                    // While no partial exemption has set ValoreRidotto, the reduced count is reset
                    // to zero after each non-exempt guest.
                    if (dato.ValoreRidotto == 0)
                        dato.PresenzeRidotte = 0;
                }
            }
        }
        /// <summary>
        /// Crea il file di esportazione per la tassa di soggiorno
        /// </summary>
        internal void FileTelematico()
        {
            // Same range check as the printed reports: the end date must lie between the start
            // date and the working date.
            if (DataFineFiltro < DataInizioFiltro || DataFineFiltro > DatiGeneraliHotel.DataLavoro)
            {
                MessageBox.Show("Date errate", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }
            // Nine-character filler written in the E557 layout after an Italian birthplace code,
            // or in place of a missing citizenship.
            string colfissa = "100000100";
            // PrendiOspiti takes bridator filter from TipoStampa, so the export always reads departures
            // ("P"). The user's choice is put back before any early return past this point.
            var oldtipostampa = TipoStampa;
            TipoStampa = "P";
            ParametriTassaSoggiorno = LibreriaHotelProvider.GetParametriTassaSoggiorno(StrutturaFiltro.Id);

            //Per alcuni comuni invio via Paytourist
            if (ParametriTassaSoggiorno.CodiceComuneAttivita== "F223"||
                ParametriTassaSoggiorno.CodiceComuneAttivita == "H198" ||
                ParametriTassaSoggiorno.CodiceComuneAttivita == "G670" ||
                ParametriTassaSoggiorno.CodiceComuneAttivita == "A251" ||
                ParametriTassaSoggiorno.CodiceComuneAttivita == "C470" ||
                ParametriTassaSoggiorno.CodiceComuneAttivita == "C291" )
            {
                FileTelematicoPaytourist();
                return;
            }

            ListaOspiti = new ObservableCollection<RiepilogoTassasoggiornoDettaglio>();
            // For one licence the guests come from a spreadsheet the user picks, instead of the
            // provider.
            if (InfoGlobali.LicenzaUso != "756")
                ListaOspiti = provider.PrendiOspiti(this);
            else
                ListaOspiti = PrendiOspitiDorvilin();
            TipoStampa = oldtipostampa;
            // With no guests, nothing is written and no message is shown.
            if (ListaOspiti.Count == 0) return;

            // ordino la lista per partenza/camera/id
            ListaOspiti = new ObservableCollection<RiepilogoTassasoggiornoDettaglio>(ListaOspiti.OrderBy(o => o.DataPartenza).ThenBy(o => o.Camera).ThenBy(o => o.IdPrenotazioniComponenti));

            // scrivo la lista sul file di esportazione
            string basefolder = @"\\" + InfoGlobali.NomeServer +"\\"+ InfoGlobali.NomeCartellaCondivisa + @"\Telematici\TassaSoggiorno";
            // With more than one structure, each structure gets bridator own subfolder, so their
            // exports for the same period do not overwrite each other.
            if (ListaStrutture.Count() > 1)
                basefolder+= @"\" + StrutturaFiltro.Descrizione;
            // For these licences, the current database name picks a further subfolder.
            if (InfoGlobali.LicenzaUso == "846")
            {
                if (InfoGlobali.DatabaseCorrente == "BRAVIRIA")
                    basefolder += @"\Angelina";
                else
                    basefolder += @"\Club";
            }
            if (InfoGlobali.LicenzaUso == "662")
            {
                if (InfoGlobali.DatabaseCorrente == "DB")
                    basefolder += @"\Campeggio";
                else
                    basefolder += @"\Neffola";
            }

            // The file name is the period, for example "20240101-20240131" plus the extension.
            // StreamWriter replaces a file that already exists with the same name.
            string fileesportazione = basefolder + @"\" + DataInizioFiltro.ToString("yyyyMMdd") + "-" + DataFineFiltro.ToString("yyyyMMdd") + (ParametriTassaSoggiorno.CodiceComuneAttivita == "F030" ? ".CSV" : ".TXT");
            if (!System.IO.Directory.Exists(basefolder))
                System.IO.Directory.CreateDirectory(basefolder);
            System.IO.StreamWriter file;
            file = new System.IO.StreamWriter(fileesportazione);

            // Some municipalities expect a header line before the guest records: a fixed tag, the
            // period, or the structure's ISTAT code padded to 196 characters.
            if (ParametriTassaSoggiorno.CodiceComuneAttivita == "G932" || ParametriTassaSoggiorno.CodiceComuneAttivita == "F839")
                file.WriteLine("TBPRES01      ");

            // Per il comune F030 scrivo la riga con il periodo
            if (ParametriTassaSoggiorno.CodiceComuneAttivita == "F030")
                file.WriteLine(DataInizioFiltro.ToShortDateString() + ";" + DataFineFiltro.ToShortDateString() + ";");

            if (ParametriTassaSoggiorno.CodiceComuneAttivita == "H198")
                file.Write(FunzioniStringhe.PadRight(StrutturaFiltro.CodiceInvioIstat, 196) + "\n");

            foreach (var ospite in ListaOspiti)
            {
                // One record per guest for these three codes: the export date, the municipality
                // code, a licence-specific six-digit code, the stay, the tariff, the amounts, the
                // departure, a resident flag, fillers and the birth date.
                if (ParametriTassaSoggiorno.CodiceComuneAttivita == "C584" || ParametriTassaSoggiorno.CodiceComuneAttivita == "C470" || ParametriTassaSoggiorno.CodiceComuneAttivita == "E131")
                {
                    string tempostringa = string.Empty;
                    int isresidentflag = 1;
                    var dataoggi = DateTime.Today;
                    // For C470 the record date is the period start instead of today.
                    if (ParametriTassaSoggiorno.CodiceComuneAttivita == "C470")
                        dataoggi = DataInizioFiltro;
                    tempostringa += dataoggi.ToString("yyyy/MM/dd") + ParametriTassaSoggiorno.CodiceComuneAttivita;
                    switch (InfoGlobali.LicenzaUso)
                    {
                        case "721": tempostringa += "002719"; break;
                        case "751": tempostringa += "000102"; break;
                        case "812": tempostringa += "000083"; break;
                        case "335": tempostringa += "004229"; break;
                        case "615": tempostringa += "005131"; break;
                        case "426": tempostringa += "005129"; break;
                        case "45": tempostringa += "018827"; break;
                        // Licences not listed get six zeros.
                        default: tempostringa += "000000"; break;
                    }

                    string tipotariffa = string.Empty;
                    var numeropernotti = (ospite.DataPartenza - ospite.DataArrivo).Days;
                    int hasday = 1;
                    // For C470 each record stands for one night. The day flag is 1 only when the
                    // guest arrived on the period's first day.
                    if (ParametriTassaSoggiorno.CodiceComuneAttivita == "C470")
                    {
                        numeropernotti = 1;
                        if (ospite.DataArrivo != DataInizioFiltro)
                            hasday = 0;
                    }

                    tempostringa += ospite.DataArrivo.ToString("yyyy/MM/dd") + hasday.ToString("00000") + numeropernotti.ToString("00000");

                    // "RP" guests are marked with flag 2 and keep an empty tariff code.
                    if (ospite.Esenzione == "RP")
                        isresidentflag = 2;

                    if (ospite.Esenzione != "RP" && !string.IsNullOrEmpty(ospite.Esenzione))
                    {
                        var esenzione = ParametriTassaSoggiorno.ListaEsenzioni.FirstOrDefault(x => x.Codice == ospite.Esenzione);
                        if (esenzione != null)
                            if (!string.IsNullOrEmpty(esenzione.CodiceRiduzione))
                                tipotariffa = esenzione.CodiceRiduzione;
                    }

                    decimal costoesente = ParametriTassaSoggiorno.ImportoTassaSoggiorno.Value;
                    if (ParametriTassaSoggiorno.CodiceComuneAttivita == "C470")
                    {
                        // For C470, guests who arrived six or more days before the period start
                        // get the "OLT" tariff code.
                        if ((DataInizioFiltro - ospite.DataArrivo).Days >= 6)
                            tipotariffa = "OLT";
                    }
                    // The second amount is the full rate when there is no tariff code. With any
                    // tariff code it is zero, except for the half-rate "GRP" case.
                    if (!string.IsNullOrEmpty(tipotariffa))
                    {
                        if (tipotariffa == "GRP" && ParametriTassaSoggiorno.CodiceComuneAttivita== "E919")
                            costoesente = ParametriTassaSoggiorno.ImportoTassaSoggiorno.Value / 2;
                        else
                            costoesente = 0;
                    }

                    tempostringa += FunzioniStringhe.PadRight(tipotariffa, 3) + ParametriTassaSoggiorno.ImportoTassaSoggiorno.Value.ToString("000.00") + costoesente.ToString("000.00");
                    decimal importo = ospite.ImpostaDovuta.ToDecimal();
                    // For C470 the amount field repeats the second rate instead of the guest's tax
                    // due.
                    if (ParametriTassaSoggiorno.CodiceComuneAttivita == "C470")
                    {
                        importo = costoesente;
                    }
                    tempostringa += importo.ToString("000000.00") + ospite.DataPartenza.ToString("yyyy/MM/dd");
                    tempostringa += isresidentflag.ToString("0") + "000000" + FunzioniStringhe.PadRight(59);
                    // DataNascita.Value throws if the birth date is null. PrendiOspitiDorvilin
                    // always sets it to null, so bridator guests cannot be written in this layout.
                    tempostringa += ospite.DataNascita.Value.ToString("yyyyMMdd") + FunzioniStringhe.PadRight(1);

                    file.WriteLine(tempostringa);
                }
                else if (ParametriTassaSoggiorno.CodiceComuneAttivita == "F030")
                {
                    // Stays that end by 1 April or start after 31 October are left out of the
                    // file.
                    if (ospite.DataArrivo > new DateTime(ospite.DataPartenza.Year, 10, 31) || ospite.DataPartenza <= new DateTime(ospite.DataArrivo.Year, 4, 1))
                        continue;

                    string tipotariffa = "0";
                    if (!string.IsNullOrEmpty(ospite.Esenzione))
                    {
                        var esenzione = ParametriTassaSoggiorno.ListaEsenzioni.FirstOrDefault(x => x.Codice == ospite.Esenzione);
                        if (esenzione != null)
                            if (!string.IsNullOrEmpty(esenzione.CodiceRiduzione))
                                tipotariffa = esenzione.CodiceRiduzione;
                    }
                    int numeropernotti = ospite.Pernotti;
                    // With a maximum set, nights before 1 April and after 31 October are removed,
                    // then the total is capped. For example, a 6-night stay arriving three days
                    // before 1 April counts 3 nights.
                    if (!ParametriTassaSoggiorno.MaxPernottiTassaSoggiorno.IsNullOrZero())
                    {
                        if (ospite.DataArrivo < new DateTime(ospite.DataArrivo.Year, 4, 1))
                            numeropernotti -= (new DateTime(ospite.DataArrivo.Year, 4, 1) - ospite.DataArrivo).Days;
                        if ((ospite.DataPartenza.AddDays(-1)) > new DateTime(ospite.DataPartenza.Year, 10, 31))
                            numeropernotti -= (ospite.DataPartenza.AddDays(-1) - new DateTime(ospite.DataPartenza.Year, 10, 31)).Days;
                        if (numeropernotti > ParametriTassaSoggiorno.MaxPernottiTassaSoggiorno)
                            numeropernotti = ParametriTassaSoggiorno.MaxPernottiTassaSoggiorno.Value;
                    }
                    // The departure date appears twice, as the first field and again as the end of
                    // the stay. The amount uses a comma as bridator decimal mark.
                    string tempostringa = tipotariffa + ";" + ospite.DataPartenza.ToShortDateString() + ";" + ospite.DataArrivo.ToShortDateString() + ";" + ospite.DataPartenza.ToShortDateString() + ";" + ospite.NomeOspite + ";1;" + numeropernotti.ToString() + ";" + ParametriTassaSoggiorno.ImportoTassaSoggiorno.Value.ToString().Replace(".", ",") + ";";

                    file.WriteLine(tempostringa);
                }
                else if (ParametriTassaSoggiorno.CodiceComuneAttivita == "H198")
                {
                    string tipotariffa = "000";
                    string rescom = "0";

                    if (!string.IsNullOrEmpty(ospite.Esenzione))
                    {
                        if (ospite.Esenzione == "RP")
                            rescom = "1";
                        else
                        {
                            var esenzione = ParametriTassaSoggiorno.ListaEsenzioni.FirstOrDefault(x => x.Codice == ospite.Esenzione);
                            if (esenzione != null)
                                if (!string.IsNullOrEmpty(esenzione.CodiceRiduzione))
                                    tipotariffa = esenzione.CodiceRiduzione;
                        }
                    }
                    string sesso = "1";
                    if (ospite.Sesso == "F")
                        sesso = "2";

                    // Fixed-width record: guest type (2 digits), arrival date, nights (2 digits),
                    // surname (50), name (30), sex (1 or 2), birth date and 79 blanks.
                    // DataNascita.Value throws when the birth date is null.
                    string tempostringa = ospite.TipoAlloggiato.ToString("00") + ospite.DataArrivo.ToShortDateString() + ospite.Pernotti.ToString("00") + FunzioniStringhe.PadRight(ospite.Cognome, 50) + FunzioniStringhe.PadRight(ospite.Nome, 30) + sesso + ospite.DataNascita.Value.ToShortDateString() + FunzioniStringhe.PadRight(79);
                    string importo = FunzioniStringhe.PadRight(8);
                    // An empty or zero tax leaves eight blanks. Otherwise the amount is
                    // right-aligned in eight characters with a dot as bridator decimal mark.
                    if (!ospite.ImpostaDovuta.IsNullOrZero())
                        importo = FunzioniStringhe.PadLeft(ospite.ImpostaDovuta.Value.ToString("#####.00").Replace(",", "."), 8);
                    // Tariff code (default "000") and resident flag ("1" for "RP") close the
                    // record.
                    tempostringa += importo + tipotariffa + rescom;

                    file.Write(tempostringa + "\n");
                }
                else if (ParametriTassaSoggiorno.CodiceComuneAttivita == "E557")
                {
                    string tipotariffa = "000";
                    string rescom = "0";

                    if (!string.IsNullOrEmpty(ospite.Esenzione))
                    {
                        if (ospite.Esenzione == "RP")
                            rescom = "1";
                        else
                        {
                            var esenzione = ParametriTassaSoggiorno.ListaEsenzioni.FirstOrDefault(x => x.Codice == ospite.Esenzione);
                            if (esenzione != null)
                                if (!string.IsNullOrEmpty(esenzione.CodiceRiduzione))
                                    tipotariffa = esenzione.CodiceRiduzione;
                        }
                    }
                    string sesso = "1";
                    if (ospite.Sesso == "F")
                        sesso = "2";

                    // This layout also needs the guest's master record for birthplace, citizenship
                    // and identity document.
                    var ogg = GestioneAnagrafica.DataAccess.GestioneAnagraficaProvider.GetAnagrafica(ospite.IdAnagrafica);

                    string tempostringa = ospite.TipoAlloggiato.ToString("00") + ospite.DataArrivo.ToShortDateString() + ospite.Pernotti.ToString("00") + FunzioniStringhe.PadRight(ospite.Cognome, 50) + FunzioniStringhe.PadRight(ospite.Nome, 30) + sesso + ospite.DataNascita.Value.ToShortDateString();
                    // Places whose code starts with "Z" go through FormaCodiceStato after 11
                    // blanks. Other places go through FormaCodiceComune, followed by the filler.
                    if (!ogg.LuogoNascita.StartsWith("Z"))
                    {
                        tempostringa += RicercaComuneProvider.FormaCodiceComune(ogg.LuogoNascita, true);
                        tempostringa += colfissa;
                    }
                    else
                    {
                        tempostringa += new string(' ', 11);
                        tempostringa += RicercaComuneProvider.FormaCodiceStato(ogg.LuogoNascita);
                    }

                    if (string.IsNullOrEmpty(ogg.Cittadinanza))
                        tempostringa += colfissa;
                    else
                        tempostringa += RicercaComuneProvider.FormaCodiceStato(ogg.Cittadinanza);

                    // For guest types 19, 20 and 0 the document fields are 34 blanks; other types
                    // write the document type (5), number (20) and place of issue.
                    if (ospite.TipoAlloggiato == 19 || ospite.TipoAlloggiato == 20 || ospite.TipoAlloggiato == 0)
                    {
                        tempostringa += new string(' ', 34);
                    }
                    else
                    {
                        tempostringa += ogg.DocumentoTipo.PadRight(5);
                        tempostringa += ogg.DocumentoNumero.PadRight(20);
                        if (!ogg.DocumentoLuogoRilascio.StartsWith("Z"))
                        {
                            tempostringa += RicercaComuneProvider.FormaCodiceComune(ogg.DocumentoLuogoRilascio);
                        }
                        else
                        {
                            tempostringa += RicercaComuneProvider.FormaCodiceStato(ogg.DocumentoLuogoRilascio);
                        }
                    }

                    // The default "000" becomes "0000000005". Other codes are left-padded with
                    // zeros to ten characters.
                    if (tipotariffa == "000")
                        tipotariffa = "0000000005";
                    tempostringa += FunzioniStringhe.PadLeft(tipotariffa, 10, '0');

                    file.WriteLine(tempostringa);
                }
                else
                {
                    string tempostringa = string.Empty;
                    // Room identifiers: the numeric room id is written for alphanumeric-room
                    // structures, the listed licences, rooms whose name starts with "OVER", and
                    // G932. Otherwise the room name itself must convert to an integer.
                    if (StrutturaFiltro.swCodiciCamereAlfanumerici.GetValueOrDefault() || InfoGlobali.LicenzaUso == "991" || InfoGlobali.LicenzaUso == "988" || InfoGlobali.LicenzaUso == "979" || InfoGlobali.LicenzaUso == "968" || InfoGlobali.LicenzaUso == "971" ||
                        InfoGlobali.LicenzaUso == "958" || InfoGlobali.LicenzaUso == "952" || InfoGlobali.LicenzaUso == "913" || InfoGlobali.LicenzaUso == "918" || InfoGlobali.LicenzaUso == "915" ||
                        InfoGlobali.LicenzaUso == "871" || InfoGlobali.LicenzaUso == "829" || InfoGlobali.LicenzaUso == "903" || InfoGlobali.LicenzaUso == "847" || InfoGlobali.LicenzaUso == "142" || 
                        InfoGlobali.LicenzaUso == "767" || InfoGlobali.LicenzaUso == "627" || InfoGlobali.LicenzaUso == "882" || 
                        (InfoGlobali.LicenzaUso == "91" && StrutturaFiltro.Id == 2) || (InfoGlobali.LicenzaUso == "829" && StrutturaFiltro.Id == 2) || 
                        (InfoGlobali.LicenzaUso == "739" && StrutturaFiltro.Id == 2) || (InfoGlobali.LicenzaUso == "444" && StrutturaFiltro.Id == 2) || 
                        ospite.Camera.ToUpper().StartsWith("OVER") || ParametriTassaSoggiorno.CodiceComuneAttivita == "G932")
                        tempostringa = tempostringa + Convert.ToInt32(ospite.IdCamera).ToString("0000000") + ospite.DataArrivo.ToString("yyyyMMdd") + "120000" + ospite.DataArrivo.ToString("yyyyMMdd");
                    else
                        tempostringa = tempostringa + Convert.ToInt32(ospite.Camera).ToString("0000000") + ospite.DataArrivo.ToString("yyyyMMdd") + "120000" + ospite.DataArrivo.ToString("yyyyMMdd");

                    // Arrival and departure carry fixed times, 12:00:00 and 10:00:00.
                    tempostringa += ospite.DataPartenza.ToString("yyyyMMdd") + "100000";
                    if (ospite.Esenzione == "RP")
                        tempostringa += "1";
                    else
                        tempostringa += "0";

                    tempostringa += ospite.IdPrenotazioniComponenti.ToString("0000000000") + "00";

                    // The default reduction is 1, or 0 for E919. A configured CodiceRiduzione
                    // replaces it and must parse as a number.
                    int riduizione = 1;
                    if (ParametriTassaSoggiorno.CodiceComuneAttivita == "E919")
                        riduizione = 0;
                    if (ospite.Esenzione != "RP" && !string.IsNullOrEmpty(ospite.Esenzione))
                    {
                        var esenzione = ParametriTassaSoggiorno.ListaEsenzioni.FirstOrDefault(x => x.Codice == ospite.Esenzione);
                        if (esenzione != null)
                            if (!string.IsNullOrEmpty(esenzione.CodiceRiduzione))
                                riduizione = Convert.ToInt16(esenzione.CodiceRiduzione);
                    }
                    // Two-digit reduction, a fixed "01", then surname and name padded to 30
                    // characters each.
                    tempostringa += riduizione.ToString("00") + "01" + FunzioniStringhe.PadRight(ospite.Cognome, 30) + FunzioniStringhe.PadRight(ospite.Nome, 30);

                    tempostringa += (FunzioniStringhe.PadRight(16) + "00000000" + FunzioniStringhe.PadRight(559) + "00000000000");
                    // G932 records get an extra tail of 47 zeros and a fixed trailer.
                    if (ParametriTassaSoggiorno.CodiceComuneAttivita == "G932")
                        tempostringa += (FunzioniStringhe.PadRight(47,'0') + "     000000000 ");

                    file.WriteLine(tempostringa);
                }
            }
            file.Close();

            // Without a city-tax URL the user only sees a confirmation. Otherwise they are asked
            // whether to open that URL.
            if (string.IsNullOrEmpty(StrutturaFiltro.UrlCityTax))
            {
                MessageBox.Show("Registrazione terminata!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
            }
            else
            {
                if (MessageBox.Show("Vuoi collegarti al sito della tassa di soggiorno?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.Yes) == MessageBoxResult.No)
                    return;
                Varie.ProcessStart(StrutturaFiltro.UrlCityTax);
            }
        }

        /// <summary>
        /// Legge gli ospiti da un file Excel
        /// </summary>
        private ObservableCollection<RiepilogoTassasoggiornoDettaglio> PrendiOspitiDorvilin()
        {
            var dati = new ObservableCollection<RiepilogoTassasoggiornoDettaglio>();
            // Returns an empty list when the picker is cancelled or the file is missing;
            // FileTelematico then writes nothing.
            var filearray = Varie.SceltaFile("xlsx");
            if (filearray == null || filearray.Count() == 0 || !System.IO.File.Exists(filearray[0]))
                return dati;

            FunzioniExcel foglioExcel = new FunzioniExcel(filearray[0]);

            // Row 1 is skipped as a header. Reading starts at row 2 and stops at the first row
            // with an empty column A.
            int i = 1;
            while (true)
            {
                i++;
                if (foglioExcel.LeggiCella("A" + i) == null)
                {
                    break;
                }

                // The cells come back 1-based: column 1 is the room, 2 arrival, 3 departure, 4
                // name, 5 surname, 7 exemption. Column 6 is not read.
                object[,] cells = foglioExcel.LeggiCelle("A" + i, "G" + i);

                var item = new RiepilogoTassasoggiornoDettaglio();
                // A number is drawn from the "DORVILIN" sequence before the row is checked, so
                // skipped rows still use one up.
                int idpren = Varie.GetNumerazione("DORVILIN");
                // DateTime.Parse throws on a cell that is not a date, which stops the whole read.
                item.DataArrivo = DateTime.Parse(cells[1, 2].ToString()).Date;
                item.DataPartenza = DateTime.Parse(cells[1, 3].ToString()).Date;
                // Same-day stays and rows without a name are skipped.
                if (item.DataArrivo == item.DataPartenza || cells[1,4]==null)
                    continue;
                item.IdPrenotazioniComponenti = idpren;
                item.NomeOspite = cells[1, 5].ToString()+" "+cells[1, 4].ToString();
                item.Cognome = cells[1, 5].ToString();
                item.Nome = cells[1, 4].ToString();
                item.DataNascita = null;
                item.Camera = cells[1, 1].ToString();
                // The room cell must convert to a 16-bit integer, because the default export
                // layout writes IdCamera.
                item.IdCamera = Convert.ToInt16(cells[1,1]);
                if (cells[1,7]!=null)
                    item.Esenzione = cells[1,7].ToString();
                // The sheet's "MIN18" exemption is renamed "M18".
                if (item.Esenzione == "MIN18")
                    item.Esenzione = "M18";
                dati.Add(item);
            }


            foglioExcel.Close();

            return dati;
        }

        internal void FileTelematicoPaytourist()
        {
            bool swErrore = false;
            var oldtipostampa = TipoStampa;
            TipoStampa = "P";
            ParametriTassaSoggiorno = LibreriaHotelProvider.GetParametriTassaSoggiorno(StrutturaFiltro.Id);
            // The municipality name is looked up by its cadastral code. FirstOrDefault returns
            // null when the code is missing, so .Descrizione needs the code to be in the list.
            var nomecomune = RicercaComuneProvider.ListaComuni.FirstOrDefault(x => x.CodiceCatastale == ParametriTassaSoggiorno.CodiceComuneAttivita).Descrizione.ToLower();

            ListaOspiti = provider.PrendiOspiti(this);
            // For one licence, guests who arrived on one fixed day are left out of the send.
            if (InfoGlobali.LicenzaUso == "1002")
            {
                DateTime datascartata = new DateTime(2025, 1, 5);
                if (ListaOspiti.Count(x => x.DataArrivo == datascartata) != 0)
                    ListaOspiti = new ObservableCollection<RiepilogoTassasoggiornoDettaglio>(ListaOspiti.Where(x => x.DataArrivo != datascartata));
            }
            // The user's TipoStampa is restored right after the read, before the empty-list check.
            TipoStampa = oldtipostampa;
            if (ListaOspiti.Count == 0) return;

            // ordino la lista per partenza/camera/id
            ListaOspiti = new ObservableCollection<RiepilogoTassasoggiornoDettaglio>(ListaOspiti.OrderBy(o => o.DataPartenza).ThenBy(o => o.Camera).ThenBy(o => o.IdPrenotazioniComponenti));

            var dati = new DatiPaytourist();
            dati.software_id = "<PAYTOURIST_SOFTWARE_ID>";
            dati.structure_id = StrutturaFiltro.CodiceInvioCityTax;
            int cont = ListaOspiti.Count();
            // The array holds at most ten reservations. For example, 25 guests give batches sized
            // 10, 10 and 5.
            int tot = (cont >= 10) ? 10 : cont;
            dati.reservations = new Reservations[tot];
            int i = 0;
            foreach (var ospite in ListaOspiti)
            {
                Reservations reservations = new Reservations();
                // The same guest-row id is used for both the reservation and bridator only guest, so
                // each stay is sent as a one-guest reservation.
                reservations.partner_id = ospite.IdPrenotazioniComponenti.ToString();
                reservations.check_in_date = ospite.DataArrivo.ToString("yyyy-MM-dd");
                reservations.check_out_date = ospite.DataPartenza.ToString("yyyy-MM-dd");
                reservations.amount_paid = "0.00";
                reservations.send_copy_by_email_to_master_guest = "0";
                reservations.guests = new Guests[1];
                Guests guest = new Guests();
                guest.partner_id = ospite.IdPrenotazioniComponenti.ToString();
                guest.surname = ospite.Cognome.Trim();
                guest.name = ospite.Nome.Trim();
                guest.type_id = "16";
                // The birth date is sent only when present, in ISO yyyy-MM-dd form.
                if (!ospite.DataNascita.IsNullOrZero())
                    guest.date_of_birth = ospite.DataNascita.Value.ToString("yyyy-MM-dd");
                guest.tax_refused = (ospite.Esenzione == "RP") ? "1" : "0";
                // A guest with an exemption other than "RP" sends its CodiceRiduzione as
                // reduction_id when one is configured.
                if (ospite.Esenzione != null && ospite.Esenzione != "RP")
                {
                    var esenzione = ParametriTassaSoggiorno.ListaEsenzioni.FirstOrDefault(x => x.Codice == ospite.Esenzione);
                    if (esenzione != null)
                        if (!string.IsNullOrEmpty(esenzione.CodiceRiduzione))
                        {
                            guest.reduction_id = esenzione.CodiceRiduzione;
                        }
                }
                reservations.guests[0] = guest;
                dati.reservations[i] = reservations;
                i++;
                // A full batch is serialized and sent. The call waits on .Result, so the window is
                // blocked until the reply arrives.
                if (i == 10)
                {
                    string json = JsonConvert.SerializeObject(dati);
                    var taskResult = Task.Run(async () => await Sender.PaytouristSendRequest(nomecomune.Replace(" ", ""), StrutturaFiltro.TokenInvioCityTax, StrutturaFiltro.CodiceInvioCityTax, "reservations", json)).Result;
                    if (!taskResult)
                    {
                        // On failure i goes back to zero, so the final partial send below is
                        // skipped and the error message is shown.
                        i = 0;
                        swErrore = true;
                        break;
                    }
                    dati = new DatiPaytourist();
                    dati.software_id = "<PAYTOURIST_SOFTWARE_ID>";
                    dati.structure_id = StrutturaFiltro.CodiceInvioCityTax;
                    // The next array is sized to the guests still left, up to ten.
                    cont = cont - i;
                    tot = (cont >= 10) ? 10 : cont;
                    dati.reservations = new Reservations[tot];
                    i = 0;
                }
            }
            // Sends the last partial batch, whose array size already equals the number of guests
            // left.
            if (i != 0)
            {
                string json = JsonConvert.SerializeObject(dati);
                var taskResult = Task.Run(async () => await Sender.PaytouristSendRequest(nomecomune.Replace(" ", ""), StrutturaFiltro.TokenInvioCityTax, StrutturaFiltro.CodiceInvioCityTax, "reservations", json)).Result;
                if (!taskResult)
                    swErrore = true;
            }
            if (swErrore)
                MessageBox.Show("Errore nell'invio dei dati a Paytourist!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
            else
                MessageBox.Show("Invio effettuato con successo!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
        }
    }
}

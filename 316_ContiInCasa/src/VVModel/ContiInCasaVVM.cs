/*
 * Drives the in-house accounts screen. The constructor reads the working date and loads the
 * property list, the customers and that day's bookings through the provider, and the bound
 * properties then hold the user's filters. Stampa asks the provider for recipient rows by handing
 * it this whole object, then derives each row's totals. It then either shows a per-room detail
 * report, or merges the rows into room and group lines with grand totals before showing or
 * printing the main report. StampaRiepilogo fetches summary rows the same way and shows a third
 * report. Both set the wait cursor on entry and the arrow at the end.
 */
using ContiInCasa.DataAccess;
using ContiInCasa.Model;
using LibreriaHotel;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using Main;

namespace ContiInCasa.VVModel
{
    /// <summary>
    /// Every property raises PropertyChanged with its own name on each set, even when the value is
    /// unchanged, so bound views always refresh.
    /// </summary>
    public class ContiInCasaVVM : INotifyPropertyChanged
    {
        /// <summary>
        /// A stack of user controls that the hosting page creates and fills; nothing in this class
        /// reads it.
        /// </summary>
        public Stack<UserControl> ListaUC;
        public event PropertyChangedEventHandler PropertyChanged;
        private ContiInCasaProvider provider;
        /// <summary>
        /// General hotel data, read once in the constructor. Its DataLavoro is the working date
        /// that seeds DataFiltro, picks the bookings to load and bounds the date check in Stampa.
        /// </summary>
        public LibreriaHotel.Model.Obvitix DatiGeneraliHotel { get; set; }

        //Filtri
        private Strutturericettive strutturafiltro;
        public Strutturericettive StrutturaFiltro 
        { get { return strutturafiltro; } set { strutturafiltro = value; OnPropertyChanged("StrutturaFiltro"); } }

        private ObservableCollection<Strutturericettive> listastrutture;
        public ObservableCollection<Strutturericettive> ListaStrutture 
        { get { return listastrutture; } set { listastrutture = value; OnPropertyChanged("ListaStrutture"); } }

        private DateTime datafiltro;
        public DateTime DataFiltro 
        { get { return datafiltro; } set { datafiltro = value; OnPropertyChanged("DataFiltro"); } }

        private ObservableCollection<Destinatari> listadestinatari;
        public ObservableCollection<Destinatari> ListaDestinatari
        { get { return listadestinatari; } set { listadestinatari = value; OnPropertyChanged("ListaDestinatari"); } }

        /// <summary>
        /// These switches, like the chosen customer and booking, are not read in this class; they
        /// reach the provider only because Stampa and StampaRiepilogo pass it the whole view model.
        /// </summary>
        private bool swescludicontiagenzia;
        public bool swEscludiContiAgenzia
        { get { return swescludicontiagenzia; } set { swescludicontiagenzia = value; OnPropertyChanged("swEscludiContiAgenzia"); } }

        private bool swsoloospitiinpartenza;
        public bool swSoloOspitiInPartenza
        { get { return swsoloospitiinpartenza; } set { swsoloospitiinpartenza = value; OnPropertyChanged("swSoloOspitiInPartenza"); } }

        private bool swincludicontiemessi;
        public bool swIncludiContiEmessi
        { get { return swincludicontiemessi; } set { swincludicontiemessi = value; OnPropertyChanged("swIncludiContiEmessi"); } }

        //Per stampa
        private bool swstampapercamera;
        /// <summary>
        /// Picks the report in Stampa: true gives the per-room detail report built from unmerged
        /// rows, and false gives the merged room and group report with grand totals.
        /// </summary>
        public bool swStampaPerCamera
        { get { return swstampapercamera; } set { swstampapercamera = value; OnPropertyChanged("swStampaPerCamera"); } }


        //Clienti
        private ObservableCollection<Clifor> listaclifor;
        public ObservableCollection<Clifor> ListaClifor
        { get { return listaclifor; } set { listaclifor = value; OnPropertyChanged("ListaClifor"); } }

        private Clifor cliforfiltro;
        public Clifor CliforFiltro
        { get { return cliforfiltro; } set { cliforfiltro = value; OnPropertyChanged("CliforFiltro"); } }

        //Prenotazioni
        private ObservableCollection<Libreria.GestioneTabelle.Tabelle> listaprenotazioni;
        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> ListaPrenotazioni
        { get { return listaprenotazioni; } set { listaprenotazioni = value; OnPropertyChanged("ListaPrenotazioni"); } }

        private Libreria.GestioneTabelle.Tabelle prenotazionefiltro;
        public Libreria.GestioneTabelle.Tabelle PrenotazioneFiltro
        { get { return prenotazionefiltro; } set { prenotazionefiltro = value; OnPropertyChanged("PrenotazioneFiltro"); } }


        /// <summary>
        /// All loading happens here, so the provider must be able to query as soon as it is passed
        /// in.
        /// </summary>
        public ContiInCasaVVM(ContiInCasaProvider provider)
        {
            this.provider = provider;
            DatiGeneraliHotel = VarieHotel.GetObviTix();
            DataFiltro = DatiGeneraliHotel.DataLavoro;

            ListaStrutture = this.provider.CaricaStrutture();
            // At least one property must exist: with an empty list the indexing throws and the
            // view model is never built.
            StrutturaFiltro = ListaStrutture[0];
            ListaClifor = this.provider.GetClifor();
            // Bookings are loaded once, for the working date; later changes to DataFiltro do not
            // reload them in this class.
            ListaPrenotazioni = this.provider.GetPrenotazioni(DatiGeneraliHotel.DataLavoro);
        }
        protected void OnPropertyChanged(string propertyName)
        {
            // Raises the event only when a handler is attached, so setting properties before
            // anything binds is harmless.
            if (PropertyChanged != null)
                PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
        }

        /// <summary>
        /// An empty printer name sends every run down the dialog path, so the copy count and
        /// preview flag are unused here.
        /// </summary>
        public void Stampa()
        {
            Stampa("", 0, false);
        }
        public void Stampa(string nomestampante, short numerocopie, bool swanteprima)
        {
            Mouse.OverrideCursor = Cursors.Wait;
            // The filter date may be at most one day past the working date. With working day D,
            // D+1 passes, while D+2 only shows the error and nothing prints.
            if (DataFiltro > DatiGeneraliHotel.DataLavoro.AddDays(1))
            {
                MessageBox.Show("Data non valida!", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
            }
            else
            {
                // The bound list is replaced on every run, so the view sees the new rows; the
                // provider gets the filters by reading this object.
                ListaDestinatari = provider.PrendiDestinatari(this);
                foreach (Destinatari item in ListaDestinatari)
                {
                    // Totale is built from TotaleSoggiorno, TotaleExtras and TotaleTaxSogg through
                    // AggiungiValore, and Residuo from Totale and Acconto through SottraiValore.
                    // This happens on every row before any merge, so merged lines combine amounts
                    // that are already derived.
                    item.Totale = Libreria.FunzioniNumeriche.AggiungiValore(item.TotaleSoggiorno, item.TotaleExtras);
                    item.Totale = Libreria.FunzioniNumeriche.AggiungiValore(item.Totale, item.TotaleTaxSogg);
                    item.Residuo = Libreria.FunzioniNumeriche.SottraiValore(item.Totale, item.Acconto);
                }
                if (swStampaPerCamera)
                {
                    List<ParametriReport> PMieiReports = new List<ParametriReport>();
                    ParametriReport ElementoParametriReport = new ParametriReport();
                    ElementoParametriReport.Nome = "Intestazione1";
                    ElementoParametriReport.Valore = "Struttura ricettiva " + StrutturaFiltro.Descrizione;
                    PMieiReports.Add(ElementoParametriReport);
                    ElementoParametriReport = new ParametriReport();
                    ElementoParametriReport.Nome = "Intestazione2";
                    ElementoParametriReport.Valore = "Lista conti in casa per camera al " + DataFiltro.ToShortDateString();
                    PMieiReports.Add(ElementoParametriReport);
                    // The detail report gets the rows unmerged and always opens as a dialog;
                    // printer name, copies and the preview flag play no part on this path.
                    ElsatixRepo ReportEspresso = new ElsatixRepo("ContiInCasa", ListaDestinatari, "ContiInCasaDettaglio.rdlc", PMieiReports);
                    ReportEspresso.ShowDialog();
                }
                else
                {
                    //Raggruppamento per camera o per gruppo
                    ObservableCollection<Destinataricamere> listacamere = new ObservableCollection<Destinataricamere>();
                    ObservableCollection<Destinatarigruppi> listagruppi = new ObservableCollection<Destinatarigruppi>();
                    foreach (Destinatari item in ListaDestinatari)
                    {
                        // Group rows merge by booking number and other rows merge by room, so
                        // several rooms of one group booking become a single line. For example,
                        // three group rows of booking 7 and two plain rows for room 12 give one
                        // group line and one room line.
                        if (item.swGruppoEffettivo)
                        {
                            Destinatarigruppi destinatarigruppi = listagruppi.FirstOrDefault(x => x.ProgressivoPrenotazione == item.ProgressivoPrenotazione);
                            if (destinatarigruppi == null)
                            {
                                destinatarigruppi = new Destinatarigruppi();
                                // The first row seen for a key is copied into a new line. Later
                                // rows only merge their six amounts into it, so every other field
                                // keeps the first row's values.
                                Libreria.GestioneDB.CopiaProprieta(item, destinatarigruppi);
                                listagruppi.Add(destinatarigruppi);
                            }
                            else
                            {
                                destinatarigruppi.TotaleSoggiorno = Libreria.FunzioniNumeriche.AggiungiValore(destinatarigruppi.TotaleSoggiorno, item.TotaleSoggiorno);
                                destinatarigruppi.TotaleExtras = Libreria.FunzioniNumeriche.AggiungiValore(destinatarigruppi.TotaleExtras, item.TotaleExtras);
                                destinatarigruppi.TotaleTaxSogg = Libreria.FunzioniNumeriche.AggiungiValore(destinatarigruppi.TotaleTaxSogg, item.TotaleTaxSogg);
                                destinatarigruppi.Totale = Libreria.FunzioniNumeriche.AggiungiValore(destinatarigruppi.Totale, item.Totale);
                                destinatarigruppi.Acconto = Libreria.FunzioniNumeriche.AggiungiValore(destinatarigruppi.Acconto, item.Acconto);
                                // Residuo is merged from the rows' own Residuo values, not
                                // recomputed from the merged Totale and Acconto.
                                destinatarigruppi.Residuo = Libreria.FunzioniNumeriche.AggiungiValore(destinatarigruppi.Residuo, item.Residuo);
                            }
                        }
                        else
                        {
                            Destinataricamere destinataricamere = listacamere.FirstOrDefault(x => x.Camera == item.Camera);
                            // Rows with no room are never merged, so each gives bridator own line even
                            // when several share a null room.
                            if (destinataricamere == null || item.Camera == null)
                            {
                                destinataricamere = new Destinataricamere();
                                Libreria.GestioneDB.CopiaProprieta(item, destinataricamere);
                                listacamere.Add(destinataricamere);
                            }
                            else
                            {
                                destinataricamere.TotaleSoggiorno = Libreria.FunzioniNumeriche.AggiungiValore(destinataricamere.TotaleSoggiorno, item.TotaleSoggiorno);
                                destinataricamere.TotaleExtras = Libreria.FunzioniNumeriche.AggiungiValore(destinataricamere.TotaleExtras, item.TotaleExtras);
                                destinataricamere.TotaleTaxSogg = Libreria.FunzioniNumeriche.AggiungiValore(destinataricamere.TotaleTaxSogg, item.TotaleTaxSogg);
                                destinataricamere.Totale = Libreria.FunzioniNumeriche.AggiungiValore(destinataricamere.Totale, item.Totale);
                                destinataricamere.Acconto = Libreria.FunzioniNumeriche.AggiungiValore(destinataricamere.Acconto, item.Acconto);
                                destinataricamere.Residuo = Libreria.FunzioniNumeriche.AggiungiValore(destinataricamere.Residuo, item.Residuo);
                            }
                        }
                    }

                    // Sorting builds new collections: room lines are ordered by Camera, with null
                    // rooms first under the default comparer, and group lines by booking
                    // description.
                    listacamere = new ObservableCollection<Destinataricamere>(listacamere.OrderBy(o => o.Camera));
                    listagruppi = new ObservableCollection<Destinatarigruppi>(listagruppi.OrderBy(o => o.DescrizionePrenotazione));

                    // The report receives one object holding two collections, room lines first and
                    // group lines second.
                    ObservableCollection<object> lista = new ObservableCollection<object>();
                    lista.Add(listacamere);
                    lista.Add(listagruppi);

                    List<ParametriReport> PMieiReports = new List<ParametriReport>();
                    ParametriReport ElementoParametriReport = new ParametriReport();
                    ElementoParametriReport.Nome = "Intestazione1";
                    ElementoParametriReport.Valore = "Struttura ricettiva " + StrutturaFiltro.Descrizione;
                    PMieiReports.Add(ElementoParametriReport);
                    ElementoParametriReport = new ParametriReport();
                    ElementoParametriReport.Nome = "Intestazione2";
                    ElementoParametriReport.Valore = "Lista conti in casa al " + DataFiltro.ToShortDateString();
                    PMieiReports.Add(ElementoParametriReport);
                    ElementoParametriReport = new ParametriReport();
                    ElementoParametriReport.Nome = "TotaleSoggiorno";
                    // Each grand total combines the sum over room lines with the sum over group
                    // lines. ToString formats with the current culture and gives an empty string
                    // if the result is null.
                    decimal? ts = Libreria.FunzioniNumeriche.AggiungiValore(listacamere.Select(x => x.TotaleSoggiorno).Sum(), listagruppi.Select(x => x.TotaleSoggiorno).Sum());
                    ElementoParametriReport.Valore = ts.ToString();
                    PMieiReports.Add(ElementoParametriReport);
                    ElementoParametriReport = new ParametriReport();
                    ElementoParametriReport.Nome = "TotaleExtras";
                    ts = Libreria.FunzioniNumeriche.AggiungiValore(listacamere.Select(x => x.TotaleExtras).Sum(), listagruppi.Select(x => x.TotaleExtras).Sum());
                    ElementoParametriReport.Valore = ts.ToString();
                    PMieiReports.Add(ElementoParametriReport);
                    ElementoParametriReport = new ParametriReport();
                    ElementoParametriReport.Nome = "TotaleTaxSogg";
                    ts = Libreria.FunzioniNumeriche.AggiungiValore(listacamere.Select(x => x.TotaleTaxSogg).Sum(), listagruppi.Select(x => x.TotaleTaxSogg).Sum());
                    ElementoParametriReport.Valore = ts.ToString();
                    PMieiReports.Add(ElementoParametriReport);
                    ElementoParametriReport = new ParametriReport();
                    ElementoParametriReport.Nome = "Totale";
                    ts = Libreria.FunzioniNumeriche.AggiungiValore(listacamere.Select(x => x.Totale).Sum(), listagruppi.Select(x => x.Totale).Sum());
                    ElementoParametriReport.Valore = ts.ToString();
                    PMieiReports.Add(ElementoParametriReport);
                    ElementoParametriReport = new ParametriReport();
                    ElementoParametriReport.Nome = "Acconto";
                    ts = Libreria.FunzioniNumeriche.AggiungiValore(listacamere.Select(x => x.Acconto).Sum(), listagruppi.Select(x => x.Acconto).Sum());
                    ElementoParametriReport.Valore = ts.ToString();
                    PMieiReports.Add(ElementoParametriReport);
                    ElementoParametriReport = new ParametriReport();
                    ElementoParametriReport.Nome = "Residuo";
                    ts = Libreria.FunzioniNumeriche.AggiungiValore(listacamere.Select(x => x.Residuo).Sum(), listagruppi.Select(x => x.Residuo).Sum());
                    ElementoParametriReport.Valore = ts.ToString();
                    PMieiReports.Add(ElementoParametriReport);
                    ElsatixRepo ReportEspresso = new ElsatixRepo("ContiInCasa", lista, "ContiInCasa.rdlc", PMieiReports, true);
                    // Direct printing happens only with a printer name and preview off; a name
                    // with preview on, or no name at all, opens the dialog.
                    if (!string.IsNullOrEmpty(nomestampante))
                    {
                        if (swanteprima)
                        {
                            ReportEspresso.ShowDialog();
                        }
                        else
                        {
                            ReportEspresso.NomeStampante = nomestampante;
                            ReportEspresso.NumeroCopie = numerocopie;
                            ReportEspresso.StampaDiretta(false);
                        }
                    }
                    else
                        ReportEspresso.ShowDialog();
                }

            }
            // The arrow cursor comes back on both the date-error path and the print paths.
            Mouse.OverrideCursor = Cursors.Arrow;
        }
        /// <summary>
        /// Unlike Stampa, no date check runs here. The provider still receives this object, the
        /// header shows the current DataFiltro, and the report always opens in a dialog.
        /// </summary>
        public void StampaRiepilogo()
        {
            Mouse.OverrideCursor = Cursors.Wait;
            ObservableCollection<Riepilogo> lista = provider.PrendiRiepilogo(this);

            List<ParametriReport> PMieiReports = new List<ParametriReport>();
            ParametriReport ElementoParametriReport = new ParametriReport();
            ElementoParametriReport.Nome = "Intestazione1";
            ElementoParametriReport.Valore = "Struttura ricettiva " + StrutturaFiltro.Descrizione;
            PMieiReports.Add(ElementoParametriReport);
            ElementoParametriReport = new ParametriReport();
            ElementoParametriReport.Nome = "Intestazione2";
            ElementoParametriReport.Valore = "Riepilogo sospesi esterni al " + DataFiltro.ToShortDateString();
            PMieiReports.Add(ElementoParametriReport);
            ElsatixRepo ReportEspresso = new ElsatixRepo("ContiInCasa", lista, "ContiInCasaRiepilogo.rdlc", PMieiReports);
            ReportEspresso.ShowDialog();
            Mouse.OverrideCursor = Cursors.Arrow;
        }
    }
}

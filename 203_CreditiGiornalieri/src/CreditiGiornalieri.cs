using Controlli;
using CreditiGiornalieri.DataAccess;
using CreditiGiornalieri.Model;
using CreditiGiornalieri.VVModel;
using Libreria;
using LibreriaHotel;
using LibreriaHotel.DataAccess;
using Main;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Linq;
using System.Runtime.CompilerServices;
using System.Text;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Data;
using System.Windows.Input;


namespace CreditiGiornalieri
{
    /// <summary>
    /// Logica di interazione per Page.xaml
    /// </summary>
    /// 
    #region Pagina
    public partial class Page1 : Page
    {
        /// <summary>
        /// Il ViewModel associato alla pagina.
        /// </summary>
        private CreditiGiornalieriVVM model = null;

        /// <summary>
        /// Crea una nuova istanza della classe Page1.
        /// </summary>
        /// <remarks>
        /// Il costruttore della classe Page1.
        /// </remarks>
        public Page1()
        {
            InitializeComponent();

            CreditiGiornalieriProvider cre = new CreditiGiornalieriProvider();

            model = new CreditiGiornalieriVVM(cre);

            // The control receives the same ViewModel instance that the page keeps, so both share
            // the filters and lists.
            UCCreditiGiornalieri ucPagina = new UCCreditiGiornalieri(model);
            // The back-navigation stack starts with room for 20 controls and holds this page's
            // control as bridator first entry.
            model.ListaUC = new Stack<UserControl>(20);
            model.ListaUC.Push(ucPagina);
            // The control is added only after it has been pushed onto the stack, so the shown
            // control is always the top of the stack.
            this.zenrelorGrid1.Children.Add(ucPagina);
        }
    }
    #endregion


    /// <summary>
    /// Logica di interazione per UCCreditiGiornalieri.xaml
    /// </summary>
    /// 
    #region Controllo UC
    public partial class UCCreditiGiornalieri : UserControl
    {
        /// <summary>
        /// Il ViewModel associato alla pagina.
        /// </summary>
        private CreditiGiornalieriVVM model = null;

        /// <summary>
        /// Crea una nuova istanza della classe UCCreditiGiornalieri.
        /// </summary>
        /// <remarks>
        /// Il costruttore della classe UCCreditiGiornalieri.
        /// Inizializza i componenti.
        /// </remarks>
        public UCCreditiGiornalieri()
        {
            InitializeComponent();
        }

        /// <summary>
        /// Crea una nuova istanza della classe UCCreditiGiornalieri.
        /// </summary>
        /// <param name="model">Il ViewModel.</param>
        /// <remarks>
        /// Il costruttore della classe UCCreditiGiornalieri.
        /// Inizializza i componenti.
        /// Imposta il DataContext del controllo.
        /// </remarks>
        public UCCreditiGiornalieri(CreditiGiornalieriVVM model)
        {
            InitializeComponent();
            // The ViewModel is kept so that the button handlers can call it. The parameterless
            // constructor leaves it null.
            this.model = model;

            // Every binding in the control resolves against this ViewModel.
            this.DataContext = model;
        }

        /// <summary>
        /// Chiude la pagina corrente.
        /// </summary>
        /// <param name="sender">La sorgente dell'evento.</param>
        /// <param name="e">I dati dell'evento.</param>
        /// <remarks>
        /// Metodo chiamato quando si fa clic sul pulsante per chiudere la pagina.
        /// Chiude la pagina corrente.
        /// </remarks>
        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            // The page is closed by the key "CreditiGiornalieri", the same name passed to the
            // report.
            InfoGlobali.ChiudiPagina("CreditiGiornalieri");
        }

        /// <summary>
        /// Esegue la stampa dei crediti.
        /// </summary>
        /// <param name="sender">La sorgente dell'evento.</param>
        /// <param name="e">I dati dell'evento.</param>
        /// <remarks>
        /// Metodo chiamato quando si fa clic sul pulsante per stampare i crediti.
        /// Esegue la stampa dei crediti utilizzando il ViewModel associato.
        /// </remarks>
        private void btnStampa_Click(object sender, RoutedEventArgs e)
        {
            // Clicking the button runs the version without a printer, so the report always opens
            // in bridator dialog.
            model.StampaCrediti();
        }
    }
    #endregion
}

namespace CreditiGiornalieri.VVModel
{
    #region ViewModel

    /// <summary>
    /// This is the ViewModel behind the daily credits page. It holds the filters and lists bound to
    /// the control and builds the report from them.
    /// </summary>
    public class CreditiGiornalieriVVM : INotifyPropertyChanged
    {
        /// <summary>
        /// The data access object passed in by the page. Every query of the ViewModel goes through
        /// it.
        /// </summary>
        CreditiGiornalieriProvider provider;


        #region Proprietà

        /// <summary>
        /// Ottiene o imposta i dati generali dell'hotel.
        /// </summary>
        /// <remarks>
        /// Proprietà per accedere ai dati generali dell'hotel.
        /// </remarks>
        public LibreriaHotel.Model.Obvitix DatiGeneraliHotel { get; set; }


        /// <summary>
        /// La lista delle indietro nella navigazione tra pagine.
        /// </summary>
        public Stack<UserControl> ListaUC;

        /// <summary>
        /// Struttura filtro selezionata.
        /// </summary>
        private Model.Strutturericettive strutturafiltro;

        /// <summary>
        /// Ottiene o imposta la struttura filtro.
        /// </summary>
        /// <remarks>
        /// Proprietà per accedere e modificare la struttura filtro utilizzata nel filtraggio dei crediti giornalieri.
        /// </remarks>
        public Model.Strutturericettive StrutturaFiltro
        {
            get { return strutturafiltro; }
            set
            {
                strutturafiltro = value;
                // The string passed to OnPropertyChanged must match the property name exactly, or
                // bindings to it will not refresh. The same rule applies to every setter below.
                OnPropertyChanged("StrutturaFiltro");
            }
        }

        /// <summary>
        /// Lista delle strutture ricettive.
        /// </summary>
        private ObservableCollection<Model.Strutturericettive> listastrutture;

        /// <summary>
        /// Ottiene o imposta la lista delle strutture ricettive.
        /// </summary>
        /// <remarks>
        /// Proprietà per accedere e modificare la collezione di strutture ricettive.
        /// </remarks>
        public ObservableCollection<Model.Strutturericettive> ListaStrutture
        {
            get { return listastrutture; }
            set
            {
                listastrutture = value;
                OnPropertyChanged("ListaStrutture");
            }
        }

        /// <summary>
        /// Data filtro selezionata.
        /// </summary>
        private DateTime datafiltro;

        /// <summary>
        /// Ottiene o imposta la data filtro.
        /// </summary>
        /// <remarks>
        /// Proprietà per accedere e modificare la data filtro utilizzata nel filtraggio dei crediti giornalieri.
        /// </remarks>
        public DateTime DataFiltro
        {
            get { return datafiltro; }
            set
            {
                datafiltro = value;
                OnPropertyChanged("DataFiltro");
            }
        }

        /// <summary>
        /// Lista dei servizi.
        /// </summary>
        private ObservableCollection<Model.Servizi> listaservizi;

        /// <summary>
        /// Ottiene o imposta la lista dei servizi.
        /// </summary>
        /// <remarks>
        /// Proprietà per accedere e modificare la collezione di servizi.
        /// </remarks>
        public ObservableCollection<Model.Servizi> ListaServizi
        {
            get { return listaservizi; }
            set
            {
                listaservizi = value;
                OnPropertyChanged("ListaServizi");
            }
        }

        /// <summary>
        /// Servizio filtro selezionato.
        /// </summary>
        private Model.Servizi serviziofiltro;

        /// <summary>
        /// Ottiene o imposta il servizio filtro.
        /// </summary>
        /// <remarks>
        /// Proprietà per accedere e modificare il servizio filtro utilizzato nel filtraggio dei crediti giornalieri.
        /// </remarks>
        public Model.Servizi ServizioFiltro
        {
            get { return serviziofiltro; }
            set
            {
                serviziofiltro = value;
                OnPropertyChanged("ServizioFiltro");
            }
        }

        /// <summary>
        /// Lista dei reparti.
        /// </summary>
        private ObservableCollection<Model.Reparti> listareparti;

        /// <summary>
        /// Ottiene o imposta la lista dei reparti.
        /// </summary>
        /// <remarks>
        /// Proprietà per accedere e modificare la collezione di reparti.
        /// </remarks>
        public ObservableCollection<Model.Reparti> ListaReparti
        {
            get { return listareparti; }
            set
            {
                listareparti = value;
                OnPropertyChanged("ListaReparti");
            }
        }


        /// <summary>
        /// Lista dei destinatari.
        /// </summary>
        private ObservableCollection<Model.Destinatari> listadestinatari;

        /// <summary>
        /// Ottiene o imposta la lista dei destinatari.
        /// </summary>
        /// <remarks>
        /// Proprietà per accedere e modificare la collezione di destinatari.
        /// </remarks>
        public ObservableCollection<Model.Destinatari> ListaDestinatari
        {
            get { return listadestinatari; }
            set
            {
                listadestinatari = value;
                OnPropertyChanged("ListaDestinatari");
            }
        }

        /// <summary>
        /// Lista dei destinatari.
        /// </summary>
        private ObservableCollection<Model.Destinatari> listaentita;

        /// <summary>
        /// Ottiene o imposta la lista dei destinatari.
        /// </summary>
        /// <remarks>
        /// Proprietà per accedere e modificare la collezione di destinatari.
        /// </remarks>
        public ObservableCollection<Model.Destinatari> ListaEntita
        {
            get { return listaentita; }
            set
            {
                listaentita = value;
                OnPropertyChanged("ListaEntita");
            }
        }


        /// <summary>
        /// Entità filtro selezionata.
        /// </summary>
        private Model.Destinatari entitafiltro;

        /// <summary>
        /// Ottiene o imposta l'entità filtro.
        /// </summary>
        /// <remarks>
        /// Proprietà per accedere e modificare l'entità filtro utilizzata nel filtraggio dei crediti giornalieri.
        /// </remarks>
        public Model.Destinatari EntitaFiltro
        {
            get { return entitafiltro; }
            set
            {
                entitafiltro = value;
                OnPropertyChanged("EntitaFiltro");
            }
        }

        /// <summary>
        /// Lista dei riepiloghi.
        /// </summary>
        private ObservableCollection<Model.Addebiti> listariepilogo;

        /// <summary>
        /// Ottiene o imposta la lista dei riepiloghi.
        /// </summary>
        /// <remarks>
        /// Proprietà per accedere e modificare la collezione di riepiloghi.
        /// </remarks>
        public ObservableCollection<Model.Addebiti> ListaRiepilogo
        {
            get { return listariepilogo; }
            set
            {
                listariepilogo = value;
                OnPropertyChanged("ListaRiepilogo");
            }
        }


        /// <summary>
        /// Stato dello switch "Solo arrivi".
        /// </summary>
        private bool swsoloarrivi;

        /// <summary>
        /// Ottiene o imposta lo stato dello switch "Solo arrivi".
        /// </summary>
        /// <remarks>
        /// Proprietà per accedere e modificare lo stato dello switch "Solo arrivi".
        /// </remarks>
        public bool swSoloArrivi
        {
            get { return swsoloarrivi; }
            set
            {
                swsoloarrivi = value;
                OnPropertyChanged("swSoloArrivi");
            }
        }

        #endregion



        /// <summary>
        /// Evento che viene sollevato quando una proprietà viene modificata.
        /// </summary>
        public event PropertyChangedEventHandler PropertyChanged;


        public CreditiGiornalieriVVM(CreditiGiornalieriProvider provider)
        {
            this.provider = provider;


            // The hotel general data must be loaded first, because the default date is taken from
            // bridator working date.
            DatiGeneraliHotel = VarieHotel.GetObviTix();

            // The filter starts at the hotel working date, so a print without changing the date
            // covers the current working day.
            DataFiltro = DatiGeneraliHotel.DataLavoro;

            ListaStrutture = this.provider.CaricaStrutture();

            // Indexing the first element requires CaricaStrutture to return at least one
            // structure. An empty list throws here and the page cannot open.
            StrutturaFiltro = ListaStrutture[0];

        }


        /// <summary>
        /// Solleva l'evento PropertyChanged quando una proprietà viene modificata.
        /// </summary>
        /// <param name="propertyName">Il nome della proprietà modificata.</param>
        protected void OnPropertyChanged(string propertyName)
        {
            // The handler is read twice. A subscriber removed between the check and the call would
            // leave it null.
            if (PropertyChanged != null)
                PropertyChanged(this, new PropertyChangedEventArgs(propertyName));

        }

		public void StampaCrediti()
		{
			// The parameterless call passes no printer, so it always opens the report dialog
			// rather than printing directly.
			StampaCrediti("", 0, false);
		}

		/// <summary>
		/// This method loads the guests, recalculates the tax for DataFiltro, builds the board and
		/// totals summary, then shows or prints the report. It assumes StrutturaFiltro and
		/// DatiGeneraliHotel are already set, as the constructor does.
		/// </summary>
		public void StampaCrediti(string nomestampante, short numerocopie, bool swanteprima)
        {
            // Controlla se la data del filtro è superiore a quella di pelrelix chiede conferma
            if (DataFiltro > DatiGeneraliHotel.DataLavoro)
            {
                // Printing for a date later than the working date needs explicit confirmation, and
                // No is the default button. Returning here happens before the wait cursor is set,
                // so the cursor is left unchanged.
                if (MessageBox.Show("Data superiore a quella odierna! Confermi?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
                    return;
            }

            // Cambia il cursore in "Attendi"
            Mouse.OverrideCursor = Cursors.Wait;

            // Carica la lista dei destinatari
            ListaDestinatari = provider.PrendiDestinatari(this);

            // Carica i parametri di tassa di soggiorno
            var parTss = LibreriaHotel.DataAccess.LibreriaHotelProvider.GetParametriTassaSoggiorno(StrutturaFiltro.Id);

            // Calcola la tassa di soggiorno per ogni destinatario
            foreach (var item in ListaDestinatari.Where(x => x.swTassaSoggiornoManuale == null || x.swTassaSoggiornoManuale == false))
            {
                // Only guests staying the night of DataFiltro are recalculated: arrived on or
                // before that day and leaving after it. A guest leaving on DataFiltro itself does
                // not count. A guest with no arrival date is skipped and keeps the tax the
                // provider loaded. Guests with swTassaSoggiornoManuale set are filtered out above
                // and also keep their stored amount.
                if (!item.DataArrivo.IsNullOrZero() && item.DataArrivo <= DataFiltro && item.DataPartenza > DataFiltro)
                {
                    // The outer condition guarantees DataPartenza is after DataFiltro, so the test
                    // below always holds. dtPartenza always ends up as the day after DataFiltro,
                    // never the real departure.
                    DateTime dtPartenza = item.DataPartenza.Value;
                    if (DataFiltro < dtPartenza)
                        dtPartenza = DataFiltro.AddDays(1);
                    // When the structure's parameters mark the tax as complimentary, TotaleTaxSogg
                    // is not recalculated here and keeps the value loaded with the guest.
                    if (parTss.swTassaSoggiornoOmaggio == null || parTss.swTassaSoggiornoOmaggio == false)
                    {
                        // This is the tax for the whole stay from arrival up to the day after
                        // DataFiltro. Computing from arrival keeps exemptions and their start date
                        // applied exactly as for the full stay, not as if the guest arrived today.
                        item.TotaleTaxSogg = LibreriaHotel.VarieHotel.CalcoloTassaSoggiorno(parTss, item.DataArrivo.Value, dtPartenza, item.EsenzioneTassaSoggiorno,
                            item.DecorrenzaEsenzioneTassaSoggiorno, item.DataPrenotazione);
                    }

                    // For a guest who arrived before DataFiltro, the tax up to DataFiltro is
                    // subtracted. What remains is the tax for the single night of DataFiltro. For
                    // example, arrival on the 10th and DataFiltro on the 12th gives tax(10th to
                    // 13th) minus tax(10th to 12th), which is the night of the 12th. A guest
                    // arriving on DataFiltro needs no subtraction, because the amount above
                    // already covers only that night.
                    if (item.DataArrivo < DataFiltro)
                    {
                        // The order matters: TotaleTaxSogg must already hold the cumulative amount
                        // before this subtraction runs.
                        item.TotaleTaxSogg = Libreria.FunzioniNumeriche.SottraiValore(item.TotaleTaxSogg,
                            LibreriaHotel.VarieHotel.CalcoloTassaSoggiorno(parTss, item.DataArrivo.Value, dtPartenza.AddDays(-1), item.EsenzioneTassaSoggiorno,
                            item.DecorrenzaEsenzioneTassaSoggiorno, item.DataPrenotazione));
                    }
                }
            }


            // Crea una lista per il riepilogo degli arrangiamenti
            ObservableCollection<RiepilogoArrangiamenti> listaArr = new ObservableCollection<RiepilogoArrangiamenti>();

            // Scorri la lista dei destinatari
            foreach (var item in ListaDestinatari.Where(x => !string.IsNullOrEmpty(x.Arrangiamento)))
            {
                // Trova l'arrangiamento corrente nella lista del riepilogo
                RiepilogoArrangiamenti arr = listaArr.FirstOrDefault(x => x.Arrangiamento == item.Arrangiamento);

                // Se l'arrangiamento non è presente, crealo
                if (arr == null)
                {
                    arr = new RiepilogoArrangiamenti();
                    arr.Arrangiamento = item.Arrangiamento;
                    // The row description comes from the first guest's charge whose service code
                    // equals the board code. If that guest has no such charge, Descrizione stays
                    // unset even when later guests with the same code have one.
                    if (item.ListaAddebiti.FirstOrDefault(x => x.Servizio.Codice == item.Arrangiamento) != null)
                        arr.Descrizione = item.ListaAddebiti.First(x => x.Servizio.Codice == item.Arrangiamento).Servizio.Descrizione;


                    listaArr.Add(arr);
                }

                // Incrementa il conteggio e somma il valore
                arr.Quantita++;
                // A guest with no stay total still counts in Quantita but adds nothing to Valore.
                if (item.TotaleSoggiorno.HasValue)
                    arr.Valore += item.TotaleSoggiorno.Value;
            }

            // Somma alcuni dati
            decimal? tot = ListaDestinatari.Select(x => x.TotaleExtras).Sum();
            // The two total rows are appended after the board rows in the same list. They have no
            // board code and leave Quantita at bridator default, so the report shows them after the
            // board groups.
            RiepilogoArrangiamenti riepiloga = new RiepilogoArrangiamenti();
            riepiloga.Descrizione = "Totale addebiti";
            riepiloga.Valore = tot.ToDecimal();

            listaArr.Add(riepiloga);


            // This sum uses TotaleTaxSogg after the recalculation loop, so it must stay below that
            // loop. It also includes guests not staying that night, with whatever tax they were
            // loaded with.
            tot = ListaDestinatari.Select(x => x.TotaleTaxSogg).Sum();
            riepiloga = new RiepilogoArrangiamenti();
            riepiloga.Descrizione = "Totale tassa di soggiorno";
            riepiloga.Valore = tot.ToDecimal();

            listaArr.Add(riepiloga);



            // Prepara i parametri del report (intestazioni)
            List<ParametriReport> listpar = new List<ParametriReport>();
            // The parameter names Intestazione1 and Intestazione2 are looked up by name in the
            // report. Renaming them here requires the same change in the report definition.
            ParametriReport parrep = new ParametriReport();
            parrep.Nome = "Intestazione1";
            parrep.Valore = "Struttura ricettiva " + StrutturaFiltro.Descrizione;
            listpar.Add(parrep);

            parrep = new ParametriReport();
            parrep.Nome = "Intestazione2";
            // ToShortDateString follows the current culture, so the printed date format depends on
            // the machine settings.
            parrep.Valore = "Lista crediti giornalieri del " + DataFiltro.ToShortDateString();
            listpar.Add(parrep);


            // Prepara i dati da mostrare nel report
            List<object> listaDati = new List<object>();
            // The guest list goes first and the summary second. Keep this order aligned with the
            // datasets the report definition expects.
            listaDati.Add(ListaDestinatari);
            listaDati.Add(listaArr);

            // Prepara il report
            ElsatixRepo repo = new ElsatixRepo("CreditiGiornalieri", listaDati, "CreditiGiornalieriDettaglio.rdlc", listpar, true);

            // The preview flag is only considered when a printer name is given. With no printer
            // name the report is always shown in bridator dialog.
            if (!string.IsNullOrEmpty(nomestampante))
			{
                // Stampa diretta
                // Se richiesta anteprima, le impostazioni del report
                if (swanteprima)
                {
                    repo.ShowDialog();
                }
                else
                {
                    repo.NomeStampante = nomestampante;
                    repo.NumeroCopie = numerocopie;
                    repo.StampaDiretta(false);
                }
			}
			else
			{
                repo.ShowDialog();
			}

            // Ripristina il cursore normale
            Mouse.OverrideCursor = Cursors.Arrow;
        }


    }

    /// <summary>
    /// Converte il codice del tipo addebito nella descrizione completa.
    /// </summary>
    public class AddebitoConverter : IValueConverter
    {
        /// <summary>
        /// This converter is one-way. It turns the charge type letter into the text shown. Null
        /// stays null, and any letter other than C, A or T gives an empty string rather than the
        /// letter itself.
        /// </summary>
        public object Convert(object value, Type targetType, object parameter, System.Globalization.CultureInfo culture)
        {
            if (value == null)
                return null;

            // Decodifica il tipo addebito
            string code = string.Empty;

            // The comparison uses ToString of the bound value, so a char and a string with the
            // same letter give the same result.
            switch (value.ToString())
            {
                case "C":
                    code = "CLIENTE";
                    break;
                case "A":
                    code = "PER CONTO DI";
                    break;
                case "T":
                    code = "TERZI";
                    break;
            }

            // Restituisce il risultato come un oggetto
            return code;
        }

        /// <summary>
        /// Returning null means edits in a bound control are not written back. The converter is
        /// only suitable for display bindings.
        /// </summary>
        public object ConvertBack(object value, Type targetType, object parameter, System.Globalization.CultureInfo culture)
        {
            // Non gestiamo ConvertBack, restituiamo null
            return null;
        }
    }


    #endregion
}

namespace CreditiGiornalieri.Model
{
    /// <summary>
    /// This is the accommodation facility used as the report filter. Bridator Id selects the tax
    /// parameters and bridator Descrizione is printed in the first heading.
    /// </summary>
    public class Strutturericettive : Libreria.ZENRELORModel
    {
        /// <summary>
        /// Identificativo
        /// </summary>
        private int id;
        public int Id
        {
            get { return id; }
            set
            {
                id = value;
                base.OnPropertyChanged("Id");
            }
        }

        /// <summary>
        /// Descrizione
        /// </summary>
        private string descrizione;
        public string Descrizione
        {
            get { return descrizione; }
            set
            {
                descrizione = value;
                base.OnPropertyChanged("Descrizione");
            }
        }

        /// <summary>
        /// Tipo esercizio (RTA/RTI/ATA/G/MCA)
        /// </summary>
        private string tipoesercizio;
        public string TipoEsercizio
        {
            get { return tipoesercizio; }
            set
            {
                tipoesercizio = value;
                base.OnPropertyChanged("TipoEsercizio");
            }
        }

        /// <summary>
        /// Categoria.
        /// </summary>
        private string categoria;
        public string Categoria
        {
            get { return categoria; }
            set
            {
                categoria = value;
                base.OnPropertyChanged("Categoria");
            }
        }

        /// <summary>
        /// Identificativo Azienda
        /// </summary>
        private short? idazienda;
        public short? IdAzienda
        {
            get { return idazienda; }
            set
            {
                idazienda = value;
                base.OnPropertyChanged("IdAzienda");
            }
        }

        /// <summary>
        /// Identificativo Attività
        /// </summary>
        private int? idattivita;
        public int? IdAttivita
        {
            get { return idattivita; }
            set
            {
                idattivita = value;
                base.OnPropertyChanged("IdAttivita");
            }
        }


        /// <summary>
        /// Comune della Sede
        /// </summary>
        private string comunesede;
        public string ComuneSede
        {
            get { return comunesede; }
            set
            {
                comunesede = value;
                base.OnPropertyChanged("ComuneSede");
            }
        }

        /// <summary>
        /// Codice Azienda
        /// </summary>
        private int codiceazienda;
        public int CodiceAzienda
        {
            get { return codiceazienda; }
            set
            {
                codiceazienda = value;
                base.OnPropertyChanged("CodiceAzienda");
            }
        }

        /// <summary>
        /// Codice Attività
        /// </summary>
        private int codiceattivita;
        public int CodiceAttivita
        {
            get { return codiceattivita; }
            set
            {
                codiceattivita = value;
                base.OnPropertyChanged("CodiceAttivita");
            }
        }

        /// <summary>
        /// Provincia della Sede
        /// </summary>
        private string provinciasede;
        public string ProvinciaSede
        {
            get { return provinciasede; }
            set
            {
                provinciasede = value;
                base.OnPropertyChanged("ProvinciaSede");
            }
        }

        /// <summary>
        /// Codice utilizzato per l'invio dei dati ISTAT.
        /// </summary>
        private string codiceinvioistat;
        public string CodiceInvioIstat
        {
            get { return codiceinvioistat; }
            set
            {
                codiceinvioistat = value;
                base.OnPropertyChanged("CodiceInvioIstat");
            }
        }


    }


    /// <summary>
    /// A plain class with no change notification. Edits to these properties do not refresh any
    /// binding.
    /// </summary>
    public class Risorse
    {
        public int Id { get; set; }
        public int IdStrutturaRicettiva { get; set; }
        public int IdTipologieRisorse { get; set; }
        public string Codice { get; set; }
        public string Descrizione { get; set; }
        public byte? Raggruppamento { get; set; }
        public short? Ordine { get; set; }
        public short? QuantitaMassima { get; set; }
        public bool? swEsterna { get; set; }
        public byte? GiorniFornitura { get; set; }
        public bool? swObsoleto { get; set; }
    }


    /// <summary>
    /// A service that can be charged. The board summary matches a guest's board code against Codice
    /// to find the description.
    /// </summary>
    public class Servizi : Libreria.ZENRELORModel
    {
        /// <summary>
        /// Identificativo univoco del servizio.
        /// </summary>
        private int id;
        public int Id
        {
            get { return id; }
            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }

        /// <summary>
        /// Codice del servizio.
        /// </summary>
        private string codice;
        public string Codice
        {
            get { return codice; }
            set
            {
                codice = value;
                OnPropertyChanged("Codice");
            }
        }

        /// <summary>
        /// Descrizione del servizio.
        /// </summary>
        private string descrizione;
        public string Descrizione
        {
            get { return descrizione; }
            set
            {
                descrizione = value;
                OnPropertyChanged("Descrizione");
            }
        }

        /// <summary>
        /// Codice IVA associato al servizio.
        /// </summary>
        private string codiceiva;
        public string CodiceIva
        {
            get { return codiceiva; }
            set
            {
                codiceiva = value;
                OnPropertyChanged("CodiceIva");
            }
        }

        /// <summary>
        /// Flag che indica se il servizio è associato a una persona.
        /// </summary>
        private bool? htlswaddebitopersona;
        public bool? htlswAddebitoPersona
        {
            get { return htlswaddebitopersona; }
            set
            {
                htlswaddebitopersona = value;
                OnPropertyChanged("htlswAddebitoPersona");
            }
        }


        /// <summary>
        /// Periodicità del servizio.
        /// </summary>
        private byte? htlperiodicita;
        public byte? htlPeriodicita
        {
            get { return htlperiodicita; }
            set
            {
                htlperiodicita = value;
                OnPropertyChanged("htlPeriodicita");
            }
        }

        /// <summary>
        /// Data fine utilizzo del servizio.
        /// </summary>
        private DateTime? datafineutilizzo;
        public DateTime? DataFineUtilizzo
        {
            get { return datafineutilizzo; }
            set
            {
                datafineutilizzo = value;
                OnPropertyChanged("DataFineUtilizzo");
            }
        }

        /// <summary>
        /// Tipo del servizio.
        /// </summary>
        private string htltiposervizio;
        public string htlTipoServizio
        {
            get { return htltiposervizio; }
            set
            {
                htltiposervizio = value;
                OnPropertyChanged("htlTipoServizio");
            }
        }

        /// <summary>
        /// Flag per indicare se il servizio è incluso nel breakfast.
        /// </summary>
        private bool? htlswincidenzasalabreakfast;
        public bool? htlswIncidenzaSalaBreakfast
        {
            get { return htlswincidenzasalabreakfast; }
            set
            {
                htlswincidenzasalabreakfast = value;
                OnPropertyChanged("htlswIncidenzaSalaBreakfast");
            }
        }

        /// <summary>
        /// Flag per indicare se il servizio è incluso nel lunch.
        /// </summary>
        private bool? htlswincidenzasalalunch;
        public bool? htlswIncidenzaSalaLunch
        {
            get { return htlswincidenzasalalunch; }
            set
            {
                htlswincidenzasalalunch = value;
                OnPropertyChanged("htlswIncidenzaSalaLunch");
            }
        }

        /// <summary>
        /// Flag per indicare se il servizio è incluso nel dinner.
        /// </summary>
        private bool? htlswincidenzasaladinner;
        public bool? htlswIncidenzaSalaDinner
        {
            get { return htlswincidenzasaladinner; }
            set
            {
                htlswincidenzasaladinner = value;
                OnPropertyChanged("htlswIncidenzaSalaDinner");
            }
        }


        /// <summary>
        /// Lista dei centri di costo associati al servizio.
        /// </summary>
        private ObservableCollection<Servizireparti> reparti;
        public ObservableCollection<Servizireparti> Reparti
        {
            get { return reparti; }
            set
            {
                reparti = value;
                OnPropertyChanged("Reparti");
            }
        }

    }


    /// <summary>
    /// Links a service to a department of a structure, with the price that applies there.
    /// </summary>
    public class Servizireparti : Libreria.ZENRELORModel
    {
        /// <summary>
        /// Identificativo univoco del legame.
        /// </summary>
        private int id;
        public int Id
        {
            get { return id; }
            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }

        /// <summary>
        /// Identificativo della struttura ricettiva.
        /// </summary>
        private int idstrutturaricettiva;
        public int IdStrutturaRicettiva
        {
            get { return idstrutturaricettiva; }
            set
            {
                idstrutturaricettiva = value;
                OnPropertyChanged("IdStrutturaRicettiva");
            }
        }

        /// <summary>
        /// Identificativo del centro di costo.
        /// </summary>
        private int idreparto;
        public int IdReparto
        {
            get { return idreparto; }
            set
            {
                idreparto = value;
                OnPropertyChanged("IdReparto");
            }
        }

        /// <summary>
        /// Prezzo del servizio associato al centro di costo.
        /// </summary>
        private decimal? prezzo;
        public decimal? Prezzo
        {
            get { return prezzo; }
            set
            {
                prezzo = value;
                OnPropertyChanged("Prezzo");
            }
        }

        /// <summary>
        /// Identificativo del servizio.
        /// </summary>
        private int idservizio;
        public int IdServizio
        {
            get { return idservizio; }
            set
            {
                idservizio = value;
                OnPropertyChanged("IdServizio");
            }
        }

    }


    /// <summary>
    /// A department. IsSelected is the flag that ObservableRepartiList reads when building bridator
    /// text.
    /// </summary>
    public class Reparti : Libreria.ZENRELORModel
    {
        /// <summary>
        /// Identificativo del dipartimento.
        /// </summary>
        private int id;
        public int Id
        {
            get { return id; }
            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }

        /// <summary>
        /// Descrizione del dipartimento.
        /// </summary>
        private string descrizione;
        public string Descrizione
        {
            get { return descrizione; }
            set
            {
                descrizione = value;
                OnPropertyChanged("Descrizione");
            }
        }

        /// <summary>
        /// Tipo di produzione del dipartimento.
        /// </summary>
        private byte tipoproduzione;
        public byte TipoProduzione
        {
            get { return tipoproduzione; }
            set
            {
                tipoproduzione = value;
                OnPropertyChanged("TipoProduzione");
            }
        }

        /// <summary>
        /// Numero del deposito associato al dipartimento.
        /// </summary>
        private int? deposito;
        public int? Deposito
        {
            get { return deposito; }
            set
            {
                deposito = value;
                OnPropertyChanged("Deposito");
            }
        }

        /// <summary>
        /// Sottoconto associato al dipartimento.
        /// </summary>
        private int? sottoconto;
        public int? Sottoconto
        {
            get { return sottoconto; }
            set
            {
                sottoconto = value;
                OnPropertyChanged("Sottoconto");
            }
        }

        /// <summary>
        /// Colonna del Pay TV associata al dipartimento.
        /// </summary>
        private byte? colonnapaytv;
        public byte? ColonnaPayTV
        {
            get { return colonnapaytv; }
            set
            {
                colonnapaytv = value;
                OnPropertyChanged("ColonnaPayTV");
            }
        }

        /// <summary>
        /// Numero del sezionale per i documenti associato al dipartimento.
        /// </summary>
        private byte? sezionale;
        public byte? Sezionale
        {
            get { return sezionale; }
            set
            {
                sezionale = value;
                OnPropertyChanged("Sezionale");
            }
        }

        /// <summary>
        /// Identificativo del dipartimento genitore.
        /// </summary>
        private int? idparent;
        public int? IdParent
        {
            get { return idparent; }
            set
            {
                idparent = value;
                OnPropertyChanged("IdParent");
            }
        }

        private bool isselected;
        public bool IsSelected
        {
            get { return isselected; }
            set
            {
                isselected = value;
                OnPropertyChanged("IsSelected");
            }
        }
    }


    /// <summary>
    /// A list of departments whose text form lists only the selected ones.
    /// </summary>
    public class ObservableRepartiList : ObservableCollection<Reparti>
    {

        public ObservableRepartiList()
        {
        }

        /// <summary>
        /// The result is the descriptions of the selected departments, separated by commas and in
        /// list order. For example, A and C selected out of A, B and C give "A,C". With none
        /// selected the result is an empty string.
        /// </summary>
        public override string ToString()
        {
            StringBuilder retval = new StringBuilder();

            foreach (Reparti item in Items)
            {
                if (item.IsSelected)
                {
                    // A null description appends nothing but still adds a comma. This can leave an
                    // empty entry between commas.
                    retval.Append(item.Descrizione);
                    retval.Append(',');
                }
            }

            // TrimEnd removes every trailing comma, not just the last separator. A description
            // that itself ends with a comma loses that comma too when it is the last one selected.
            return retval.ToString().TrimEnd(',');
        }
    }
}

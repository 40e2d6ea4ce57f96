/*
 * Dialog for creating or editing a demo or training licence request held in a LicenzeDemo. The
 * constructor binds the window to itself, fills two code/description lists for the type choices,
 * and gives a new item (Id 0) default values. OK sends the item to the interventions web service,
 * registering it when Id is 0 and updating it otherwise, then closes. The resend-mail button asks
 * for confirmation and then asks the service to mail the request's address again.
 */
using Libreria;
using Libreria.GestioneTabelle;
using LibreriaWeb;
using LibreriaWS;
using LibreriaWS.WSInterventi;
using System;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Runtime.CompilerServices;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Media.Animation;
using Attivazioni.Model;
using System.Windows.Controls.Primitives;
using System.CodeDom;
using LicenzeDemo = Attivazioni.Model.LicenzeDemo;

namespace Attivazioni
{
    public partial class WPFLicenzeDemo : Window
    {
        #region DichiarazioniDATI
        /// <summary>
        /// Starts with an empty handler attached, so the event already has one subscriber before
        /// any binding hooks in.
        /// </summary>
        public event PropertyChangedEventHandler PropertyChanged = delegate { };
        private LicenzeDemo itemcorrente;
        public LicenzeDemo ItemCorrente { get { return itemcorrente; } set { { itemcorrente = value; OnPropertyChanged("ItemCorrente"); } } }
        private ObservableCollection<Tabelle> listatipirichiesta;
        public ObservableCollection<Tabelle> ListaTipiRichiesta { get { return listatipirichiesta; } set { listatipirichiesta = value; OnPropertyChanged("ListaTipiRichiesta"); } }
        private ObservableCollection<Tabelle> listatipidemo;
        public ObservableCollection<Tabelle> ListaTipiDemo
        {
            get { return listatipidemo; }
            set { listatipidemo = value; OnPropertyChanged("ListaTipiDemo"); }
        }
        private bool swstampafinestra = false;
        #endregion
        /// <summary>
        /// Costruttore
        /// </summary>

        public WPFLicenzeDemo()
        {
            // This overload sets neither ItemCorrente nor DataContext, so the lists and item stay
            // null.
            InitializeComponent();
        }

        public WPFLicenzeDemo(LicenzeDemo item)
        {
            InitializeComponent();
            ItemCorrente = item;
            // ItemCorrente is set before DataContext, so bindings see the item on their first
            // read.
            DataContext = this;
            ListaTipiRichiesta = new ObservableCollection<Tabelle>();
            // The Codice values are what TipoRichiesta and TipoDemo hold; the defaults below use
            // codes from these lists.
            ListaTipiRichiesta.Add(new Tabelle { Codice = "D", Descrizione = "DEMO" });
            ListaTipiRichiesta.Add(new Tabelle { Codice = "T", Descrizione = "TRAINING" });
            ListaTipiDemo = new ObservableCollection<Tabelle>();
            ListaTipiDemo.Add(new Tabelle { Codice = "A", Descrizione = "AZIENDA" });
            ListaTipiDemo.Add(new Tabelle { Codice = "H", Descrizione = "HOTEL" });
            ListaTipiDemo.Add(new Tabelle { Codice = "P", Descrizione = "PAGHE" });
            // Id 0 means the request has not been stored yet; an existing request keeps its own
            // values.
            if (ItemCorrente.Id == 0)
            {
                ItemCorrente.TipoRichiesta = "D";
                ItemCorrente.TipoDemo = "H";
                // A new request expires 60 days after today's date, with the time part at
                // midnight.
                ItemCorrente.DataScadenza = DateTime.Today.AddDays(60);
                // A request with no stored id has nothing to resend mail for.
                btnReinviamail.Visibility = System.Windows.Visibility.Hidden;
            }
        }


        #region NotifyPropertyChanged
        /// <summary>
        /// Notifica il cambiamento della proprietà, per l'interfaccia
        /// </summary>
        /// <param name="propertyName"></param>

        public void OnPropertyChanged(string propertyName)
        {
            if (PropertyChanged != null)
                PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
        }

        public void OnPropertyChanged(string propertyName, object valoreprecedente, object nuovovalore)
        {
            if (PropertyChanged != null)
            {
                // The object operator compares references, so the event fires only when the two
                // arguments are not the same reference.
                if (valoreprecedente != nuovovalore)                
                    PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
            }
        }
        #endregion


        private void btnOk_Click(object sender, RoutedEventArgs e)
        {
            // Only new requests are checked for an empty name or email; an edited request is sent
            // to the update call as it is.
            if (ItemCorrente.Id == 0)
            {
                if (string.IsNullOrEmpty(ItemCorrente.RagionprineVane) || string.IsNullOrEmpty(ItemCorrente.IndirizzoEmail))
                {
                    MessageBox.Show("Inserire tutti i dati!");
                    return;
                }
            }

                // A new client is created on each click.
                WSInterventiSoapClient ws = EndPoints.CreaIstanzaWSInterventi();
            if (ItemCorrente.Id == 0)
                ws.RegistraRichiestaDemo(ItemCorrente.RagionprineVane, ItemCorrente.IndirizzoEmail, ItemCorrente.TipoRichiesta, ItemCorrente.TipoDemo, ItemCorrente.DataScadenza);
            else
                ws.UpdateRichiestaDemo(ItemCorrente.Id, ItemCorrente.RagionprineVane, ItemCorrente.IndirizzoEmail, ItemCorrente.TipoRichiesta, ItemCorrente.TipoDemo, ItemCorrente.DataScadenza);
            // The window closes only after the register or update call returns.
            Close();
        }

        private void btnAnnulla_Click(object sender, RoutedEventArgs e)
        {
            Close();
        }

        private void Window_Loaded(object sender, RoutedEventArgs e)
        {
            txtRagionprinevane.Focus();
        }

        private void btnReinviamail_Click(object sender, RoutedEventArgs e)
        {

            // Only a Yes answer proceeds; any other answer does nothing.
            if (MessageBox.Show("Confermi?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question) == MessageBoxResult.Yes)
            {
                WSInterventiSoapClient ws = EndPoints.CreaIstanzaWSInterventi();
                // Passes the stored id with the email currently held in ItemCorrente.
                ws.InviaMail(ItemCorrente.Id, ItemCorrente.IndirizzoEmail);
            }
        }
    }
}

/*
 * Shows one PagamentiOnline object, bound as DataContext, and hands the e-mail work to the host
 * through three events. The constructor makes one of three canvases visible according to POTipo,
 * matching Nexi, HotelPay or GestPay. Bookmarks are fetched from SegnalibriEmailManager into a
 * field that the send and preview handlers share. OnAnteprimaEmail subscribers receive that list
 * before PagamentiOnline.SostituisciSegnalibri uses it to build the preview body.
 */
using GestioneAnagrafica.Model;
using Libreria;
using Microsoft.Win32;
using System.Collections.Generic;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Documents;
using System.Windows.Input;
using Pagamenti = Libreria.ProviderPagamenti;

namespace GestioneAnagrafica
{
    /// <summary>
    /// Logica di interazione per UCPagamentiOnline.xaml
    /// </summary>
    public partial class UCPagamentiOnline : UserControl
    {
        /// <summary>
        /// Null until a Nexi send or a preview loads it, then reused by later previews on this
        /// instance.
        /// </summary>
        List<SegnalibroEmail> segnalibri;

        public delegate void InviaEmailEvent(List<SegnalibroEmail> segnalibri);

        public delegate void AnteprimaEmailEvent(List<SegnalibroEmail> segnalibri);

        public delegate void GeneraLinkEvent(ref string body);

        public event InviaEmailEvent OnInviaEmail = (s) => { }; //delegate vuota per non fare il controllo nell'if

        public event AnteprimaEmailEvent OnAnteprimaEmail = (s) => { }; //delegate vuota per non fare il controllo nell'if

        public event GeneraLinkEvent OnGeneraLink = (ref string body) => { }; //delegate vuota per non fare il controllo nell'if

        private PagamentiOnline pagamentiOnline = new PagamentiOnline();

        public UCPagamentiOnline(PagamentiOnline pagamentiOnline)
        {
            InitializeComponent();
            this.pagamentiOnline = pagamentiOnline;
            base.DataContext = pagamentiOnline;

            // An unknown POTipo matches no case and leaves all three canvases with their XAML
            // visibility.
            switch (pagamentiOnline.POTipo)
            {
                case (int)Pagamenti.Nexi:
                    cnvNexi.Visibility = Visibility.Visible;
                    cnvHotelPay.Visibility = Visibility.Hidden;
                    cnvGestPay.Visibility = Visibility.Hidden;
                    break;
                case (int)Pagamenti.HotelPay:
                    cnvNexi.Visibility = Visibility.Hidden;
                    cnvHotelPay.Visibility = Visibility.Visible;
                    cnvGestPay.Visibility = Visibility.Hidden;
                    break;
                case (int)Pagamenti.GestPay:
                    cnvNexi.Visibility = Visibility.Hidden;
                    cnvHotelPay.Visibility = Visibility.Hidden;
                    cnvGestPay.Visibility = Visibility.Visible;
                    break;
                default:
                    break;
            }
        }


        /// <summary>
        /// A Nexi send gets a freshly read bookmark list, which also replaces the cached field.
        /// HotelPay and GestPay sends pass null, and any other type raises nothing.
        /// </summary>
        private void Button_Click_1(object sender, RoutedEventArgs e)
        {
            if (pagamentiOnline.POTipo == (int)Pagamenti.Nexi)
            {
                segnalibri = new List<SegnalibroEmail>(SegnalibriEmailManager.Manager.GetSegnalibri());
                OnInviaEmail(segnalibri);  //viene invocato l'evento
            }

            if (pagamentiOnline.POTipo == (int)Pagamenti.HotelPay || pagamentiOnline.POTipo == (int)Pagamenti.GestPay)
            {
                OnInviaEmail(null);  //viene invocato l'evento
            }
        }

        private void btnAnteprima_Click(object sender, RoutedEventArgs e)
        {
            // Without a selected e-mail type nothing happens. Bookmarks are loaded only if no
            // earlier handler cached them.
            if (pagamentiOnline.TipoEmailSelezionato == null) return;
            //servirà per inserire nel form di anteprima l'intestazione (to, ,a, bcc) 
            if (segnalibri == null) segnalibri = new List<SegnalibroEmail>(SegnalibriEmailManager.Manager.GetSegnalibri());

            OnAnteprimaEmail(segnalibri);
            //serve per vedere come sarebbe stato sostituito il testo con i cliente selezionato
            WpfAnteprimaEmail mailWindow = new Libreria.WpfAnteprimaEmail(pagamentiOnline.SostituisciSegnalibri
                (segnalibri));
            mailWindow.ShowDialog();
        }

        private void btnAnteprima_Copy_Click(object sender, RoutedEventArgs e)
        {
            // bodyMail stays null when no e-mail type is selected, but OnGeneraLink still runs.
            // Because it takes the body by ref, a handler can supply or rewrite the text, and the
            // preview opens only if the body ends up non-null.
            string bodyMail = null;
            if (pagamentiOnline.TipoEmailSelezionato != null)
            {
                if (segnalibri == null) segnalibri = new List<SegnalibroEmail>(SegnalibriEmailManager.Manager.GetSegnalibri());

                OnAnteprimaEmail(segnalibri);
                bodyMail = pagamentiOnline.SostituisciSegnalibri(segnalibri);
            }

            OnGeneraLink(ref bodyMail);
            //serve per vedere come sarebbe stato sostituito il testo con i cliente selezionato
            if (bodyMail != null)
            {
                WpfAnteprimaEmail mailWindow = new Libreria.WpfAnteprimaEmail(bodyMail);
                mailWindow.ShowDialog();
            }
        }

        /// <summary>
        /// A right-button double click opens a Decimale InputBox seeded with ImportoPrenotazione.
        /// ValoreDecimale is written back unconditionally once the dialog closes.
        /// </summary>
        private void TextBox_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            if (e.ChangedButton == MouseButton.Right)
            {
                Controlli.InputBox getValore = new Controlli.InputBox("Importo prenotazione", Controlli.TipoTexbox.Decimale, 10);
                getValore.ValoreDecimale = pagamentiOnline.ImportoPrenotazione;
                getValore.ShowDialog();
                pagamentiOnline.ImportoPrenotazione = getValore.ValoreDecimale;

            }

        }


    }
}

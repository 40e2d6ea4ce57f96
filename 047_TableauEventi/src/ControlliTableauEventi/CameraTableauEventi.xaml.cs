/*
 * Builds a 200 × 100 tile for one hall on one date: green with a "Nuova Prenotazione" menu entry
 * when no booking is given, or red with the booking's description, a details tooltip and flag
 * icons otherwise. Both menu entries open Prenotazioni pages through MainWindow.NuovaPagina with
 * the hall id and the tile's date, and the booking entry also passes the booking id. Resize
 * multiplies the current sizes, so repeated calls add up.
 */
using LibreriaHotel.Model;
using Main;
using System;
using System.Linq;
using System.Text;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Media;
using TableauEventi.Model;

namespace TableauEventi.ControlliTableauEventi
{
    /// <summary>
    /// Logica di interazione per CameraTableauEventi.xaml
    /// </summary>
    public partial class CameraTableauEventi : UserControl
    {
        /// <summary>
        /// Hall id passed to the booking pages; the tile does not read it in any other way.
        /// </summary>
        private int idSala;
        private Prenotazione prenotazionecorrente;
        public Prenotazione PrenotazioneCorrente
        {
            get { return prenotazionecorrente; }
            set { prenotazionecorrente = value; }
        }
        private DateTime datacorrente;
        private DateTime datalavoro;
        private ContextMenu menu = new ContextMenu();
        private ToolTip tp = new ToolTip();
        public Risorsa camera;
        public CameraTableauEventi(int idsala, Prenotazione prenotazione, DateTime data)
        {
            InitializeComponent();
            idSala = idsala;
            datacorrente = data;
            txdescrizione.Content = data.ToString("dd/MM/yyyy");
            // Sundays are marked by drawing the date in red.
            if (data.DayOfWeek == DayOfWeek.Sunday) txdescrizione.Foreground = Brushes.Red;
            PrenotazioneCorrente = prenotazione;
            menu.Items.Clear();
            // The first menu entry has no click handler and only shows the tile's date.
            menu.Items.Add(new MenuItem()
            {
                Header = "Data " + data.ToString("dd/MM/yyyy")
            });
            menu.Items.Add(new Separator());
            if (PrenotazioneCorrente == null)
            {
                lblprenotazione.Background = Brushes.Green;
                menu.Items.Add(getMenuItem(TipiMenuItem.NuovaPrenotazione));
            }
            else
            {
                menu.Items.Add(getMenuItem(TipiMenuItem.PrenotazioneBase));
                lblprenotazione.Background = Brushes.Red;
                lblprenotazione.Text = PrenotazioneCorrente.Descrizione;

                // Builds the tooltip: description, holder, agency and guest count, with a missing
                // adult or child count shown as 0.
                StringBuilder sb = new StringBuilder(PrenotazioneCorrente.Descrizione + Environment.NewLine);
                sb.Append("Intestatario : " + PrenotazioneCorrente.RagionprineVane + Environment.NewLine);
                sb.Append("Agenzia : " + PrenotazioneCorrente.Agenzia + Environment.NewLine);
                sb.Append("Numero Ospiti : " + prenotazione.Ospiti.ToString());
                sb.Append(" di cui adulti " + (prenotazione.Adulti.HasValue ? prenotazione.Adulti.ToString() : "0") + " e");
                sb.Append(" bambini " + (prenotazione.Bambini.HasValue ? prenotazione.Bambini.ToString() : "0"));
                tp.Content = sb.ToString();
                // Each icon is shown only when its flag is true; otherwise it keeps the visibility
                // it has in the XAML.
                if (prenotazione.swAllestimentoFloreale == true) floreale.Visibility = Visibility.Visible;
                if (prenotazione.swIntrattenimentoMusicale == true) musicale.Visibility = Visibility.Visible;
                if (prenotazione.swLocationEsclusiva == true) esclusiva.Visibility = Visibility.Visible;
                if (prenotazione.swCaparra == true) acconto.Visibility = Visibility.Visible;

                this.ToolTip = tp;
            }
            // The base size is set after the content, and Resize scales from it.
            this.Height = 100;
            this.Width = 200;
            this.ContextMenu = menu;
        }
        /// <summary>
        /// Scales the tile and bridator inner parts by the same factor; the font is scaled only on the
        /// date label.
        /// </summary>
        internal void Resize(double coefficiente)
        {
            // Scales relative to the current size, so with a factor of 1.5 a 200-wide tile becomes
            // 300, and applying 1.5 again gives 450.
            this.Width = this.Width * coefficiente;
            this.Height = this.Height * coefficiente;
            corpo.Width = corpo.Width * coefficiente;
            corpo.Height = corpo.Height * coefficiente;

            txdescrizione.Width = txdescrizione.Width * coefficiente;
            txdescrizione.Height = txdescrizione.Height * coefficiente;
            txdescrizione.FontSize = txdescrizione.FontSize * coefficiente;

            lblprenotazione.Width = lblprenotazione.Width * coefficiente;
            lblprenotazione.Height = lblprenotazione.Height * coefficiente;

            stkicone.Width = stkicone.Width * coefficiente;
            stkicone.Height = stkicone.Height * coefficiente;
        }
        /// <summary>
        /// Any other type returns an item with no header and no handler.
        /// </summary>
        private MenuItem getMenuItem(TipiMenuItem tipo)
        {
            MenuItem mi = new MenuItem();
            switch (tipo)
            {
                case TipiMenuItem.NuovaPrenotazione:
                    mi.Header = "Nuova Prenotazione";
                    mi.Click += nuovaprenotazione;
                    break;
                case TipiMenuItem.PrenotazioneBase:
                    mi.Header = "Prenotazione";
                    mi.Click += prenotazione;
                    break;
            }
            return mi;
        }

        private void nuovaprenotazione(object sender, RoutedEventArgs e)
        {
            object o = MainWindow.NuovaPagina("Prenotazioni", "AggiungiEventoEsterno", new object[] { idSala, datacorrente });
        }
        private void prenotazione(object sender, RoutedEventArgs e)
        {
            // This handler is attached only when a booking exists, so PrenotazioneCorrente is set
            // whenever it runs.
            object o = MainWindow.NuovaPagina("Prenotazioni", "RichiamoEsternoPrenotazioneEvento", new object[] { PrenotazioneCorrente.Id, idSala,datacorrente});
        }
    }
}

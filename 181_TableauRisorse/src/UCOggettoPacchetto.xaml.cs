/*
 * Builds one package row: it shows the point's code and description and draws a red bar for each
 * booking on the hour grid GrigliaOra, with the bar position and width scaled to 15 units per
 * hour. Its context menu always offers Aggiungi, plus either Filtra or Annulla filtro depending on
 * whether a filter point was passed in. Choosing an entry raises OperazioneMenuEvent with this row
 * and the operation stored in the entry's Tag.
 */
using System;
using System.Collections.ObjectModel;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Media;
using System.Windows.Shapes;
using TableauRisorse.Model;
using TableauRisorse.VVModel;

namespace TableauRisorse
{
    /// <summary>
    /// Logica di interazione per UCOggettoPacchetto.xaml
    /// </summary>
    public partial class UCOggettoPacchetto : UserControl
    {
        public delegate void OperazioneMenu(UCOggettoPacchetto sender, TipoOperazione operazione);
        public event OperazioneMenu OperazioneMenuEvent = new OperazioneMenu(delegate (UCOggettoPacchetto e, TipoOperazione o) { });

        public Puntiaddebito pda { get; set; }
        public int Larghezza { get; set; }
        public int Altezza { get; set; }
        public UCOggettoPacchetto(Puntiaddebito pda, Puntiaddebito pdafiltro, ObservableCollection<Prenotazionirisorse> listaprenotazioni)
        {
            InitializeComponent();
            GrigliaPacchetto.ContextMenu = new ContextMenu();
            this.pda = pda;
            txtCodice.Text = pda.Codice;
            txtDescrizione.Text = pda.Descrizione;
            GrigliaPacchetto.ContextMenu.Items.Add(CreaRigoPopup(TipoOperazione.Prenota));
            // A null pdafiltro means no filter is active, so the menu offers to set one; otherwise
            // it offers to clear it.
            if (pdafiltro == null)
                GrigliaPacchetto.ContextMenu.Items.Add(CreaRigoPopup(TipoOperazione.Filtra));
            else
                GrigliaPacchetto.ContextMenu.Items.Add(CreaRigoPopup(TipoOperazione.AnnullaFiltro));

            foreach (var prenotazione in listaprenotazioni)
            {
                Rectangle rcbase = new Rectangle();
                rcbase.Height = 46;

                // Both booking times are nullable and are read without checks, so a booking
                // missing either time throws here.
                TimeSpan ds = prenotazione.OraFine.Value.Subtract((TimeSpan)prenotazione.OraInizio);
                // Duration in minutes is scaled to 15 units per hour, plus 1. Example: 9:20 to
                // 10:52 is 92 minutes, 92*15/60 = 23, so the width is 24.
                int dimensioneorizzontalecella = (int)ds.TotalMinutes * 15 / 60;
                dimensioneorizzontalecella = dimensioneorizzontalecella + 1;
                rcbase.Width = dimensioneorizzontalecella;

                // The hour picks the grid column, and the minutes, scaled the same way, give the
                // left margin inside it. Example: 9:20 gives column 9 and a margin of 5.
                int rcbaseorainiziolettino = (int)prenotazione.OraInizio.Value.Hours;
                int rcbasemininiziotletino = (int)prenotazione.OraInizio.Value.Minutes * 15 / 60;
                rcbase.Margin = new Thickness(rcbasemininiziotletino, 1, 0, 00);
                rcbase.Stroke = Brushes.Black;
                rcbase.Fill = Brushes.Red;
                rcbase.Tag = prenotazione;
                rcbase.ToolTip = prenotazione.Tooltip;
                rcbase.HorizontalAlignment = HorizontalAlignment.Left;
                rcbase.VerticalAlignment = VerticalAlignment.Top;
                GrigliaOra.Children.Add(rcbase);

                System.Windows.Controls.Grid.SetColumn(rcbase, rcbaseorainiziolettino);
                // A bar that runs past bridator start column spans extra columns. Example: margin 7
                // plus width 23 gives 30, then 30/15 = 2 columns.
                if ((rcbasemininiziotletino + dimensioneorizzontalecella) > 16)
                {
                    int span = rcbasemininiziotletino + dimensioneorizzontalecella;
                    int spancalcolo = 0;
                    spancalcolo = span / 15;
                    if (spancalcolo != span)
                        spancalcolo = spancalcolo + 1;
                    System.Windows.Controls.Grid.SetColumnSpan(rcbase, spancalcolo);
                }


            }
        }

        /// <summary>
        /// Prenota is shown as "Aggiungi". The operation kept in Tag is what Rigopopup_Click passes
        /// on.
        /// </summary>
        private MenuItem CreaRigoPopup(TipoOperazione operazione)
        {
            MenuItem menuitem = new MenuItem();
            menuitem.Tag = operazione;
            switch (operazione)
            {
                case TipoOperazione.Prenota:
                    menuitem.Header = "Aggiungi";
                    break;
                case TipoOperazione.Filtra:
                    menuitem.Header = "Filtra";
                    break;
                case TipoOperazione.AnnullaFiltro:
                    menuitem.Header = "Annulla filtro";
                    break;
            }

            menuitem.Click += Rigopopup_Click;
            return menuitem;
        }

        private void Rigopopup_Click(object sender, RoutedEventArgs e)
        {
            MenuItem menuitem = sender as MenuItem;
            OperazioneMenuEvent(this, (TipoOperazione)menuitem.Tag);
        }

    }
}

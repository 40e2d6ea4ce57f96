/*
 * Builds one row of a monthly resource-booking grid inside GrigliaGiorno, where each day of the
 * month is one column. A resource whose Id is 0 becomes a header row showing the day numbers. Any
 * other resource shows its code and description, gets a three-item context menu, and has one red
 * rectangle per booking, clipped to the month. Choosing a menu item raises OperazioneMenuEvent
 * with this row and the chosen operation, so the owner decides what to do.
 */
using System;
using System.Collections.ObjectModel;
using System.Runtime.CompilerServices;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Media;
using System.Windows.Shapes;
using TableauRisorse.Model;
using TableauRisorse.VVModel;

namespace TableauRisorse
{
  public partial class UCOggettoRisorsa : UserControl
  {
    public delegate void OperazioneMenu(UCOggettoRisorsa sender, TipoOperazione operazione);

    public Puntiaddebito pda
    {
      get; set;
    }
    public int Larghezza { get; set; }

    public int Altezza { get; set; }

    /// <summary>
    /// Starts with an empty handler, so the event is never null and raising it needs no null check.
    /// </summary>
    public event OperazioneMenu OperazioneMenuEvent = delegate { };

    public UCOggettoRisorsa(Puntiaddebito pda, Tipipuntiaddebito tipopdafiltro, ObservableCollection<Prenotazionirisorse> listaprenotazioni, int mesecorrente, int annocorrente)
    {
      InitializeComponent();
      // Both branches get a menu, but only the non-header branch adds items to it.
      GrigliaPacchetto.ContextMenu = new ContextMenu();


      if (pda.Id == 0)
      {
        this.pda = pda;
        this.txtCodice.Text = String.Empty;
        this.txtDescrizione.Text = String.Empty;
        DateTime dtmeseinizio = new DateTime(annocorrente, mesecorrente, 1);
        // This gives the last day of the month; for February 2024 it is 1 March minus one day,
        // which is 29 February.
        DateTime dtmesefine = dtmeseinizio.AddMonths(1).AddDays(-1);
        for (DateTime datacorrente = dtmeseinizio; datacorrente <= dtmesefine; datacorrente = datacorrente.AddDays(1))
        {
          Border bgiorno = new Border();
          bgiorno.BorderThickness = new Thickness(1);
          bgiorno.BorderBrush = Brushes.Black;
          TextBlock txtGiorni = new TextBlock();
          txtGiorni.Height = 18;
          txtGiorni.Width = 16;
          // Day d goes in column d-1, so the 1st sits in column 0.
          int iriga = (datacorrente.Day - 1);
          int imargine = 0;
          txtGiorni.Margin = new Thickness(imargine, 0, 0, 0);
          txtGiorni.Text = datacorrente.Day.ToString();
          txtGiorni.HorizontalAlignment = HorizontalAlignment.Center;
          txtGiorni.VerticalAlignment = VerticalAlignment.Center;
          txtGiorni.TextAlignment = TextAlignment.Center;
          txtGiorni.Background = Brushes.White;
          bgiorno.Child = txtGiorni;
          GrigliaGiorno.Children.Add(bgiorno);
          Grid.SetColumn(bgiorno, iriga);
        }
        this.Height = 20;

      }
      else
      {
        this.pda = pda;
        this.txtCodice.Text = pda.Codice;
        this.txtDescrizione.Text = pda.Descrizione;

        GrigliaPacchetto.ContextMenu.Items.Add(CreaRigoPopup(TipoOperazione.Prenota));
        GrigliaPacchetto.ContextMenu.Items.Add(CreaRigoPopup(TipoOperazione.PrenotaMese));
        GrigliaPacchetto.ContextMenu.Items.Add(CreaRigoPopup(TipoOperazione.PrenotaStagione));


        DateTime dtmeseinizio = new DateTime(annocorrente, mesecorrente, 1);
        DateTime dtmesefine = dtmeseinizio.AddMonths(1).AddDays(-1);
        foreach (Prenotazionirisorse pr in listaprenotazioni)
        {
          Rectangle rettangolo = new Rectangle();
          rettangolo.Height = 26;
          // DataInizio and DataFine must hold values, because the casts throw otherwise.
          DateTime dtostart = (DateTime)pr.DataInizio;
          // A booking that starts before the month is drawn from the 1st.
          if (dtostart < dtmeseinizio)
            dtostart = dtmeseinizio;
          DateTime dtoend = (DateTime)pr.DataFine;
          // For a booking with a room whose end is bridator departure day, that day is not drawn as
          // occupied.
          if (!String.IsNullOrEmpty(pr.Camera) && pr.DataPartenza == dtoend)
            dtoend = pr.DataPartenza.AddDays(-1);
          // A booking that ends after the month is cut at its last day.
          if (dtoend > dtmesefine)
            dtoend = dtmesefine;
          int inumeroarighe = dtoend.Subtract(dtostart).Days + 1;
          // Each day is 15 pixels, plus one for the border; a booking from the 3rd to the 5th
          // gives 3 days and 46 pixels.
          int ilarghezza = inumeroarighe * 15;
          ilarghezza += 1;
          rettangolo.Width = ilarghezza;
          int iriga = (dtostart.Day - 1);
          int imargine = 0;
          rettangolo.Margin = new Thickness(imargine, 1, 0, 0);
          rettangolo.Stroke = Brushes.Black;
          rettangolo.Fill = Brushes.Red;
          rettangolo.Tag = pr;
          // The tooltip shows the booking's own dates, not the dates clipped to the month.
          rettangolo.ToolTip = pr.Descrizione + Environment.NewLine + ((DateTime)pr.DataInizio).ToShortDateString() + " - " + ((DateTime)pr.DataFine).ToShortDateString();
          
          rettangolo.HorizontalAlignment = HorizontalAlignment.Left;
          rettangolo.VerticalAlignment = VerticalAlignment.Top;
          
          GrigliaGiorno.Children.Add(rettangolo);
          Grid.SetColumn(rettangolo, iriga);
          if (imargine + ilarghezza > 16)
          {
            // For the 46-pixel example this gives 46 / 15 = 3, and the next check raises it to 4
            // columns.
            int irighespan = (imargine + ilarghezza) / 15;
            if (irighespan != imargine + ilarghezza)
              irighespan++;
            Grid.SetColumnSpan(rettangolo, irighespan);
          }
        }
      }
    }

    /// <summary>
    /// The operation is stored in Tag so that the shared click handler can recover it.
    /// </summary>
    private MenuItem CreaRigoPopup(TipoOperazione operazione)
    {
      MenuItem rigo = new MenuItem();
      rigo.Tag = operazione;
      switch (operazione)
      {
        case TipoOperazione.Prenota:
          rigo.Header = "Prenota";
          break;
        case TipoOperazione.PrenotaMese:
          rigo.Header = "Prenota mese";
          break;
        case TipoOperazione.PrenotaStagione:
          rigo.Header = "Prenota stagione";
          break;
      }

      rigo.Click += Rigopopup_Click;
      return rigo;
    }

    private void Rigopopup_Click(object sender, RoutedEventArgs e)
    {
      MenuItem men = sender as MenuItem;
      // Sends this row and the operation read back from the clicked item's Tag.
      OperazioneMenuEvent(this, (TipoOperazione)men.Tag);
    }
  }
}

/*
 * Shows one booking as a card. The constructor binds the Prenotazione as DataContext and builds a
 * multi-line text whose lines depend on whether IdEvento is set. The buttons either close or
 * shrink the card, or forward delete and modify requests through two events. Handlers get Id and
 * DataOpzionata when IdEvento is empty, or IdEvento with a null date when it is set, and swEvento
 * tells them which of the two they received.
 */
#nullable disable annotations

using System;
using System.Collections.Generic;
using System.Linq;
using System.Text;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Controls.Primitives;
using TableauMatrimoni.ControlliTableauMatrimoni;
using TableauMatrimoni.VVModel;

namespace TableauMatrimoni
{
    /// <summary>
    /// Logica di interazione per UCEvento.xaml
    /// </summary>
    public partial class UCEvento : UserControl
    {
        public delegate void CancellaEvento(int? id,DateTime? data,bool swEvento);
        public event CancellaEvento CancellaEventoEvent;

        public delegate void ModificaEvento(int? id, DateTime? data, bool swEvento);
        public event ModificaEvento ModificaEventoEvent;

        Model.Prenotazione evento;
        StackPanel parent;

        /// <summary>
        /// parent is the panel that holds the card; the close button removes the card from it.
        /// </summary>
        public UCEvento(StackPanel parent,Model.Prenotazione evento)
        {
            InitializeComponent();
            this.evento = evento;
            this.DataContext = this.evento;
            this.parent = parent;

            // The first three lines are always the state description, the structure and the
            // description, each ending in a newline.
            StringBuilder sb = new StringBuilder(evento.DescrizioneStato +  Environment.NewLine + evento.Struttura + Environment.NewLine);

            sb.Append(evento.Descrizione + Environment.NewLine);

            lbltipoevento.Content = evento.TipoEvento;
          
            if (!evento.IdEvento.HasValue)
            {
                sb.Append("Ref 1 : " + evento.Referente1 +Environment.NewLine);
                sb.Append("Ref 2 : " + evento.Referente2 + Environment.NewLine);
                sb.Append("Numero ospiti : " + evento.NumeroOspiti.ToString() + Environment.NewLine);

                // A null swRitoCivile counts as false, and so do the three flags that switch on
                // the icons in the other branch.
                if(evento.swRitoCivile.GetValueOrDefault()) sb.Append("Rito Civile" + Environment.NewLine);
                if(evento.DataScadenzaOpzione.HasValue)sb.Append("Scad. Opzione : " + evento.DataScadenzaOpzione.Value.ToString("dd/MM/yyyy")+Environment.NewLine);
            }
            else
            {
                sb.Append("Comm 1 : " + evento.Referente1 + Environment.NewLine);
                sb.Append("Comm 2 : " + evento.Referente2 + Environment.NewLine);
                sb.Append("Sala : ");

                if (evento.swLocationEsclusiva.GetValueOrDefault()) imgesclusiva.Visibility = Visibility.Visible;
                if (evento.swIntrattenimentoMusicale.GetValueOrDefault()) imgmusicale.Visibility = Visibility.Visible;
                if (evento.swAllestimentoFloreale.GetValueOrDefault()) imgfloreale.Visibility = Visibility.Visible;
            }

            txtEvento.Text = sb.ToString();

        }

        private void ChiudiUC(object sender, RoutedEventArgs e)
        {
            parent.Children.Remove(this);
        }

        private void RiduciUC(object sender, RoutedEventArgs e)
        {
            // Above 20 the card shrinks to a strip 20 high; any other value, including an unset
            // height, opens it to 200.
            if (Height > 20) Height = 20; else Height = 200;
        }

        private void ClickCancellaEvento(object sender, RoutedEventArgs e)
        {
            // Without IdEvento the booking is sent as Id plus its DataOpzionata with swEvento
            // false; with it, IdEvento is sent with no date and swEvento true.
            if (!evento.IdEvento.HasValue) CancellaEventoEvent(evento.Id, evento.DataOpzionata.Value, false);else CancellaEventoEvent(evento.IdEvento,null, true);
        }

        private void ClickModificaEvento(object sender, RoutedEventArgs e)
        {
            // Uses the same rule as deletion to identify the booking.
            if (!evento.IdEvento.HasValue) ModificaEventoEvent(evento.Id, evento.DataOpzionata.Value,false);else ModificaEventoEvent(evento.IdEvento, null,true);
        }

    }
}

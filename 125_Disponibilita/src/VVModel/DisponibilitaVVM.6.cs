/*
 * Builds one horizontal row of UI elements showing a booking, coloured by how its expiry date
 * compares with the working date.
 */
using Disponibilita.Model;
using Libreria;
using System.Windows;
using System.Windows.Controls;

namespace Disponibilita.VVModel
{
    public partial class DisponibilitaVVM : ZENRELORModel
    {
        #region GestioneDatigriglia
        /// <summary>
        /// Colour rule: no expiry date stays black, an expiry before DatiGenerali.DataLavoro turns
        /// red, and anything else turns dark green; for example, an expiry equal to the working
        /// date gives dark green.
        /// </summary>
        private UIElement creaElemento(DatoPrenotazione datoprenotazione)
        {
            var Colore = System.Windows.Media.Brushes.Black;
            if (datoprenotazione.DataScadenza.HasValue)
            {
                if (datoprenotazione.DataScadenza < DatiGenerali.DataLavoro)
                    Colore = System.Windows.Media.Brushes.Red;
                else
                    Colore = System.Windows.Media.Brushes.DarkGreen;
            }
            StackPanel stackPanel = new StackPanel();
            stackPanel.Orientation = Orientation.Horizontal;
            // A Progressivo of zero or below is shown as empty text instead of a number.
            stackPanel.Children.Add(Nuovoelemento(datoprenotazione.Progressivo > 0 ? datoprenotazione.Progressivo.ToString() : string.Empty,50, Colore));
            stackPanel.Children.Add(Nuovoelemento(datoprenotazione.Descrizione, 150, Colore));
            stackPanel.Children.Add(Nuovoelemento(datoprenotazione.Agenzia, 150, Colore));
            stackPanel.Children.Add(Nuovoelemento(datoprenotazione.Tipologia, 50, Colore));

            // The row always has four children in this order, all in the same colour.
            return stackPanel;
        }
        #endregion GestioneDatigriglia
    }

}

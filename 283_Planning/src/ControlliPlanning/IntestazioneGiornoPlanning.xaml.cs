/*
 * Builds a day header cell for the planning grid. It shows a two-letter upper-case weekday and a
 * two-digit day number in a cell of the given size. Font sizes are scaled from configuration and
 * the current zoom, and a tooltip gives the full weekday and date.
 */
using Libreria;
using System;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Documents;
using System.Windows.Media;


namespace Planning.ControlliPlanning
{
    /// <summary>
    /// Logica di interazione per IntestazioneGiornoPlanning.xaml
    /// </summary>
    public partial class IntestazioneGiornoPlanning : UserControl
    {
        public IntestazioneGiornoPlanning(DateTime data, double dimensionefont, double larghezzacampo, double altezzacampo, double dimensionefontiniziale)
        {
            InitializeComponent();
            this.FontSize = dimensionefont;
            this.txtGiorno.Width = larghezzacampo;
            this.txtGiorno.Height = altezzacampo;
            this.Width = larghezzacampo;
            this.Height = altezzacampo;
            // The first two characters of the weekday name are taken, so the name must have at
            // least two characters.
            txtNomeGiorno.Text = InfoGlobali.GiornoSettimana(data).Substring(0, 2).ToUpper();
            txtGiorno.Text = data.Day.ToString("00");
            // The base size 8 scales with the configured planning font relative to 12: a setting
            // of 15 gives 8*15/12 = 10. The ratio dimensionefont/dimensionefontiniziale then
            // applies, so 10 at 18 over 12 becomes 15.
            double dim = 8;
            if (LibreriaHotel.VarieHotel.GetObviTix().DimensioneFontPlanning != null && LibreriaHotel.VarieHotel.GetObviTix().DimensioneFontPlanning != 12)
                dim = 8 * LibreriaHotel.VarieHotel.GetObviTix().DimensioneFontPlanning.Value / 12;


            txtNomeGiorno.FontSize = dim * dimensionefont / dimensionefontiniziale;

            txtGiorno.FontSize = dim * dimensionefont / dimensionefontiniziale;
            txtNomeGiorno.FontWeight = FontWeights.Bold;
            txtGiorno.FontWeight = FontWeights.Bold;
            ToolTip tt = new ToolTip();
            tt.Content = InfoGlobali.GiornoSettimana(data) + " " + data.ToString("dd/MM/yyyy");
            txtNomeGiorno.Background = Brushes.Transparent;
            txtGiorno.Background = Brushes.Transparent;
            this.ToolTip = tt;
        }

        /// <summary>
        /// Reads and writes the container element's background rather than the control's own.
        /// </summary>
        public Brush Background
        {
            get
            {
                return this.container.Background;
            }

            set
            {
                this.container.Background = value;

            }
        }

    }


}

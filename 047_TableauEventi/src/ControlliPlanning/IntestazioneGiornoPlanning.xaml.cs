/*
 * Builds one day's column header for the planning. It shows the weekday as two uppercase letters
 * and the day of the month as two digits, both bold and three points smaller than the passed font
 * size. A tooltip shows the full weekday name and the date as dd/MM/yyyy. The control is sized to
 * the cell width and height passed in. The text blocks are transparent, so the Background
 * property, which sets the container, shows through.
 */
using System;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Media;

namespace TableauEventi.ControlliPlanning
{
    /// <summary>
    /// Interaction logic for IntestazioneGiornoPlanning.xaml
    /// </summary>
    public partial class IntestazioneGiornoPlanning : UserControl
    {
        public System.Windows.Media.Brush Background
        {
            get { return this.container.Background; }
            set { this.container.Background = value; }
        }
        public IntestazioneGiornoPlanning(DateTime data,double dimensionefont, double larghezzacampo, double altezzacampo)
        {
            InitializeComponent();
            this.FontSize = dimensionefont;
            this.txtGiorno.Width = larghezzacampo;
            this.txtGiorno.Height = altezzacampo;
            this.Width = larghezzacampo;
            this.Height = altezzacampo;
            // Takes the first two characters, so GiornoSettimana must return at least two. On the
            // next line, day 5 becomes "05".
            txtNomeGiorno.Text = Libreria.InfoGlobali.GiornoSettimana(data).Substring(0,2).ToUpper();
            txtGiorno.Text = data.Day.ToString("00");
            txtNomeGiorno.FontSize = this.FontSize - 3;
            txtGiorno.FontSize = this.FontSize - 3;
            txtNomeGiorno.FontWeight = FontWeights.Bold;
            txtGiorno.FontWeight = FontWeights.Bold;
            ToolTip tlTooltip = new ToolTip();
            tlTooltip.Content = Libreria.InfoGlobali.GiornoSettimana(data) + " " + data.ToString("dd/MM/yyyy");
            txtNomeGiorno.Background = Brushes.Transparent;
            txtGiorno.Background = Brushes.Transparent;
            this.ToolTip = tlTooltip;
        }
    }
}

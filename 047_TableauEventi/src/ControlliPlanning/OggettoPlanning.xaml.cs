/*
 * A planning item control tied to one Prenotazione. It has fields for its drawn shapes, size,
 * colour, opacity and context menu. The booking can be read back through GetPrenotazione or the
 * public field. calcolagiornodal turns the mouse position inside the control into a cell count
 * using larghezzaoggetto.
 */
using System;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using System.Windows.Media;
using System.Windows.Shapes;
using TableauEventi.Model;

namespace TableauEventi.ControlliPlanning
{
    /// <summary>
    /// Interaction logic for OggettoPlanning.xaml
    /// </summary>
    public partial class OggettoPlanning : UserControl
    {
        /// <summary>
        /// Callback signature with one on/off flag; TimerEvent holds the handlers attached to it.
        /// </summary>
        public delegate void TimerEventHandler(bool swabilitato);

        public TimerEventHandler TimerEvent;


        private DateTime datalavoro;
        private ContextMenu menu = new ContextMenu();
        private Brush coloresfondo;

        private double opacita = 0.8;
        private Polygon triangoloinizio;
        private Polygon rettangolocorpo;
        private Polygon triangolofine;
        private Controlli.TextBlock lblprenotazione;
        public Prenotazione prenotazione;
        private double altezzaoggetto = 0;
        private double larghezzaoggetto = 0;

        /// <summary>
        /// Pairs a booking id with a colour string.
        /// </summary>
        private class DatiColore
        {
            public int IdPrenotazione { get; set; }
            public string Colore { get; set; }
        }
        public OggettoPlanning()
        {
            InitializeComponent();

        }
        public Prenotazione GetPrenotazione()
		{
            return this.prenotazione;
		}
        public OggettoPlanning(Prenotazione prenotazione, double altezzaoggetto, double larghezzaoggetto, int? tipovisualizzazione, double dimensionefont, DateTime datalavoro, bool swprenotato) : this()
        {

        }
        /// <summary>
        /// Divides the mouse X, measured relative to this control, by the cell width and rounds to
        /// the nearest whole cell. For example, X 130 with width 50 gives 2.6, which rounds to 3.
        /// Math.Round rounds halves to even, so 2.5 gives 2. While larghezzaoggetto is still 0, the
        /// division gives Infinity (or NaN at X 0) instead of throwing.
        /// </summary>
        private double calcolagiornodal()
        {
            Point coordpunto;
            double suolarghezza;
            //Ottiene le coordinate del click rispetto agli oggetti che compongono il   planning
            coordpunto = Mouse.GetPosition(this);
            suolarghezza = Math.Round((coordpunto.X / this.larghezzaoggetto), 0);
            return suolarghezza;
        }
    }
}

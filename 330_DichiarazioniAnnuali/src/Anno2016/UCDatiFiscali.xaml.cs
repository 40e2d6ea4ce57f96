/*
 * Exposes twelve scroll regions of the form, ParteB0 to ParteB11, as public read-write properties
 * so hosting code can reach each section directly. Every property is a plain pass-through over the
 * field of the same lowercase name, and the constructor loads the markup that supplies those
 * elements.
 */
namespace DichiarazioniAnnuali.Anno2016
{
    using System.Windows.Controls;


    /// <summary>
    /// Logica di interazione per UCDatiFiscali.xaml
    /// </summary>
    public partial class UCDatiFiscali : UserControl
    {

        /// <summary>
        /// ParteB0
        /// </summary>
        public ScrollViewer ParteB0
        {
            // The getter hands back whatever instance the field currently holds, so a caller
            // acting on it acts on that element itself.
            get { return this.parteb0; }
            // Assigning here only repoints the field; it does not insert the new ScrollViewer into
            // the visual tree or remove the old one, so the value read through this property and
            // the element shown on screen can differ.
            set { this.parteb0 = value; }
        }

        /// <summary>
        /// ParteB1
        /// </summary>
        public ScrollViewer ParteB1
        {
            get { return this.parteb1; }
            set { this.parteb1 = value; }
        }

        /// <summary>
        /// ParteB2
        /// </summary>
        public ScrollViewer ParteB2
        {
            get { return this.parteb2; }
            set { this.parteb2 = value; }
        }

        /// <summary>
        /// ParteB3
        /// </summary>
        public ScrollViewer ParteB3
        {
            get { return this.parteb3; }
            set { this.parteb3 = value; }
        }

        /// <summary>
        /// ParteB4
        /// </summary>
        public ScrollViewer ParteB4
        {
            get { return this.parteb4; }
            set { this.parteb4 = value; }
        }

        /// <summary>
        /// ParteB5
        /// </summary>
        public ScrollViewer ParteB5
        {
            get { return this.parteb5; }
            set { this.parteb5 = value; }
        }

        /// <summary>
        /// ParteB6
        /// </summary>
        public ScrollViewer ParteB6
        {
            get { return this.parteb6; }
            set { this.parteb6 = value; }
        }

        /// <summary>
        /// ParteB7
        /// </summary>
        public ScrollViewer ParteB7
        {
            get { return this.parteb7; }
            set { this.parteb7 = value; }
        }

        /// <summary>
        /// ParteB8
        /// </summary>
        public ScrollViewer ParteB8
        {
            get { return this.parteb8; }
            set { this.parteb8 = value; }
        }

        /// <summary>
        /// ParteB9
        /// </summary>
        public ScrollViewer ParteB9
        {
            get { return this.parteb9; }
            set { this.parteb9 = value; }
        }

        /// <summary>
        /// ParteB10
        /// </summary>
        public ScrollViewer ParteB10
        {
            get { return this.parteb10; }
            set { this.parteb10 = value; }
        }

        /// <summary>
        /// ParteB11
        /// </summary>
        public ScrollViewer ParteB11
        {
            get { return this.parteb11; }
            set { this.parteb11 = value; }
        }


        /// <summary>
        /// Costruttore
        /// </summary>
        public UCDatiFiscali()
        {
            // InitializeComponent has to run before any of ParteB0 to ParteB11 is read, because
            // until then each field behind them still holds null.
            InitializeComponent();
        }

    }
}

namespace DichiarazioniAnnuali.Anno2016
{
    using System.Windows.Controls;


    /// <summary>
    /// Logica di interazione per UCAnnotazioni.xaml
    /// </summary>
    public partial class UCAnnotazioni : UserControl
    {

        /// <summary>
        /// Note0
        /// </summary>
        public ScrollViewer Note0
        {
            // Exposes the notes scroll area so a host can read it or replace it.
            get { return this.note0; }
            set { this.note0 = value; }
        }

        /// <summary>
        /// Costruttore
        /// </summary>
        public UCAnnotazioni()
        {
            InitializeComponent();
        }

    }
}

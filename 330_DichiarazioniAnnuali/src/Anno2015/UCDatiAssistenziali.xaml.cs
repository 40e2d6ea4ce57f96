using System.Windows.Controls;

namespace DichiarazioniAnnuali.Anno2015
{
    /// <summary>
    /// Logica di interazione per UCDatiAssistenziali.xaml
    /// </summary>
    public partial class UCDatiAssistenziali : UserControl
    {
        /// <summary>
        /// prima sezione documento
        /// </summary>
        public ScrollViewer ParteD0 
        { 
            // Exposes the first named section from the XAML so callers can scroll to it or show
            // it.
            get 
            { 
                return parted0; 
            }
            // Assigning only swaps the field. The tree that is on screen stays the same.
            set 
            { 
                parted0 = value; 
            }
        }

        /// <summary>
        /// seconda sezione documento
        /// </summary>
        public ScrollViewer ParteD1
        {
            // The second section, used the same way as ParteD0.
            get
            {
                return parted1;
            }
            set
            {
                parted1 = value;
            }
        }

        /// <summary>
        /// terza sezione documento
        /// </summary>
        public ScrollViewer ParteD2
        {
            // The third section, used the same way as ParteD0.
            get
            {
                return parted2;
            }
            set
            {
                parted2 = value;
            }
        }

        /// <summary>
        /// quarta sezione documento
        /// </summary>
        public ScrollViewer ParteD3
        {
            // The fourth section, used the same way as ParteD0.
            get
            {
                return parted3;
            }
            set
            {
                parted3 = value;
            }
        }

        /// <summary>
        /// Prima sezione
        /// </summary>
        public UCDatiAssistenziali()
        {
            // The parted0 to parted3 fields are filled only here, so the properties are null
            // before this call.
            this.InitializeComponent();
        }
    }
}

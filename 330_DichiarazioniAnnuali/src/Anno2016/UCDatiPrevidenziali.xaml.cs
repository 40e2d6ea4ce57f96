/*
 * Code-behind for a WPF user control that exposes five ScrollViewer parts, C0 through C4, as
 * public read/write properties for outside code; the constructor only loads the markup.
 */
using System.Windows.Controls;

namespace DichiarazioniAnnuali.Anno2016
{
    /// <summary>
    /// Logica di interazione per UCDatiPrevidenziali.xaml
    /// </summary>
    public partial class UCDatiPrevidenziali : UserControl
    {
        /// <summary>
        /// Each setter only swaps the reference the control holds: the new ScrollViewer is not
        /// placed in the visible layout, but later reads of the property return it.
        /// </summary>
        public ScrollViewer ParteC0
        {
            get
            { return partec0; }
            set
            { partec0 = value; }
        }

        public ScrollViewer ParteC1
        {
            get
            { return partec1; }
            set
            { partec1 = value; }
        }

        public ScrollViewer ParteC2
        {
            get
            { return partec2; }
            set
            { partec2 = value; }
        }

        public ScrollViewer ParteC3
        {
            get
            { return partec3; }
            set
            { partec3 = value; }
        }

        public ScrollViewer ParteC4
        {
            get
            { return partec4; }
            set
            { partec4 = value; }
        }

        public UCDatiPrevidenziali()
        {
            InitializeComponent();
        }
        
    }
}

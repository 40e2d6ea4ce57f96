using System.Windows.Controls;

namespace DichiarazioniAnnuali.Anno2015
{
    /// <summary>
    /// Logica di interazione per UCAnnotazioni.xaml
    /// </summary>
    public partial class UCAnnotazioni : UserControl 
    {
        /// <summary>
        /// prima sezione documento
        /// </summary>
        public ScrollViewer Note0
        {
            // Gives callers the named ScrollViewer from the XAML, so they can reach the notes
            // section.
            get
            {
                return note0;
            }
            // Replacing it changes only this field, not the control shown in the visual tree.
            set
            {
                note0 = value;
            }
        }

        /// <summary>
        /// Prima sezione
        /// </summary>
        public UCAnnotazioni()
        {
            // Builds the visual tree, which fills the note0 field.
            this.InitializeComponent();
        }
    }
}

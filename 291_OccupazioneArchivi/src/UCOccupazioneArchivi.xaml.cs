/*
 * Hosts the XAML view; the second constructor binds it to an OccupazioneArchiviVVM through
 * DataContext, while the parameterless one leaves DataContext to be inherited from a parent
 * element.
 */
using OccupazioneArchivi.VVModel;
using System.Windows;
using System.Windows.Automation;
using System.Windows.Controls;
using GestioneAnagrafica.DataAccess;


namespace OccupazioneArchivi
{
    /// <summary>
    /// Logica di interazione per UCOccupazioneArchivi.xaml
    /// </summary>
    public partial class UCOccupazioneArchivi : UserControl
    {
        /// <summary>
        /// Stays null when the parameterless constructor is used.
        /// </summary>
        OccupazioneArchiviVVM model = null;
        public UCOccupazioneArchivi()
        {
            InitializeComponent();
        }
        public UCOccupazioneArchivi(OccupazioneArchiviVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }
    }
}

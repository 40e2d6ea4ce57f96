/*
 * Builds the screen as the page is constructed. It creates a provider, passes it to a new
 * OccupazioneArchiviVVM, wraps that in UCOccupazioneArchivi and adds the control to zenrelorGrid1.
 */
using System.Windows.Controls;
using OccupazioneArchivi.VVModel;
using OccupazioneArchivi.DataAccess;

namespace OccupazioneArchivi
{
    /// <summary>
    /// Logica di interazione per page.xaml
    /// </summary>
    public partial class Page1 : Page
    {
        OccupazioneArchiviVVM model = null;
        public Page1()
        {
            InitializeComponent();
            OccupazioneArchiviProvider provider= new OccupazioneArchiviProvider();
            model = new OccupazioneArchiviVVM(provider);

            UCOccupazioneArchivi us = new UCOccupazioneArchivi(model);
            zenrelorGrid1.Children.Add(us);

        }

    }
}

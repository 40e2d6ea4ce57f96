using Attivazione.DataAccess;
using Attivazione.VVModel;
using Controlli;
using System.Windows;
using System.Windows.Controls;
using Attivazione.Model;
using System.Windows.Threading;


namespace Attivazione
{
    /// <summary>
    /// Interaction logic for page.xaml
    /// </summary>
    public partial class Page1 : Page
    {
        AttivazioneVVM model = null;
        public Page1()
        {
            InitializeComponent();
            // The provider loads the licensee and bridator modules from the database in bridator
            // constructor, so the view model built next already has data to show.
            AttivazioneProvider c = new AttivazioneProvider();
            model = new AttivazioneVVM(c);
            
            UCAttivazione page = new UCAttivazione(model);
            // The page takes the size of the hosted control, fixed at 600 by 450 in bridator markup.
            this.Width = page.Width;
            this.Height = page.Height;
            this.zenreLorGrid1.Children.Add(page);
            

            
        }

    }
}

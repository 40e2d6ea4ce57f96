using System.Windows;
using System.Windows.Controls;
using LivelliRetribuzioniANPAL.VVModel;


namespace LivelliRetribuzioniANPAL
{
    /// <summary>
    /// Logica di interazione per Page1.xaml
    /// </summary>
    public partial class Page1 : Page
    {
        LivelliRetribuzioniANPALVVM model = null;
        public Page1()
        {
            InitializeComponent();
            // Each page builds bridator own provider and view model. The user control gets the model
            // and is hosted in the grid named in Page1.xaml.
            LivelliRetribuzioniANPAL.DataAccess.LivelliRetribuzioniANPALProvider p = new DataAccess.LivelliRetribuzioniANPALProvider();
            model = new VVModel.LivelliRetribuzioniANPALVVM(p);
            UCLivelliRetribuzioniANPAL UC = new UCLivelliRetribuzioniANPAL(model);
            zenrelorGrid1.Children.Add(UC);
        }
    }
}

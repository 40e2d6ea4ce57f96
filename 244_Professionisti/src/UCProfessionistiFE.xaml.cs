/*
 * Code-behind for a control bound to the shared view model. When loaded, it registers itself on
 * the model as UCPRFE. It forwards each combo selection change to the model's user selection. Its
 * button stores a folder the user picks, starting from C:\, as the current professional's import
 * folder.
 */
using Professionisti.VVModel;
using System.Windows;
using System.Windows.Controls;

namespace Professionisti
{
    /// <summary>
    /// Logica di interazione per UCProfessionistiFE.xaml
    /// </summary>
    public partial class UCProfessionistiFE : UserControl
    {
        ProfessionistiVVM model = null;
        public UCProfessionistiFE()
        {
            InitializeComponent();
        }
        public UCProfessionistiFE(ProfessionistiVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        private void ComboBox_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            model.SelezioneUtenteFE();
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            model.UCPRFE = this;
        }

        private void Button_Click(object sender, RoutedEventArgs e)
        {
            model.ProfessionistaCorrente.CartellaImportFile = Libreria.Varie.SceltaDirectory(@"c:\");
        }
    }
}

/*
 * WPF user control code-behind bound to AnagraficaCespitiVVM. On load it passes its height to the
 * view model, has the view model create the panel, and marks "Note" as the active button. Its exit
 * button calls EsciPageGestione.
 */
using System.Windows;
using System.Windows.Controls;
using AnagraficaCespiti.VVModel;

namespace AnagraficaCespiti
{
    /// <summary>
    /// Interaction logic for UCAnagraficaCespitiNote.xaml
    /// </summary>
    public partial class UCAnagraficaCespitiNote : UserControl
    {
        AnagraficaCespitiVVM model = null;
        public UCAnagraficaCespitiNote()
        {
        }
        
        public UCAnagraficaCespitiNote(AnagraficaCespitiVVM model)
        {
            this.InitializeComponent();
            this.model = model;
            this.DataContext = this.model;

        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            // Height is NaN unless it is set in XAML or code, because WPF does not fill it in from
            // layout.
            model.AltezzaPannello = this.Height;
            model.CreaPannello();
            model.Pannello.BottoneAttivo = "Note";
            txtDescrizione.Focus();
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.EsciPageGestione();
        }
    }
}

using FatturazioneElettronica.DataAccess;
using FatturazioneElettronica.VVModel;
using System.Windows;
using System.Windows.Controls;

namespace FatturazioneElettronica
{
    /// <summary>
    /// Interaction logic for page.xaml
    /// </summary>
    public partial class Page1 : Page
    {
        FatturazioneElettronicaVVM model = null;

        public Page1()
        {
            InitializeComponent();

            DataAccess.FatturazioneElettronicaProvider fe = new FatturazioneElettronicaProvider();
            model = new FatturazioneElettronicaVVM(fe);

            // Pannello must be assigned before CreaPannello, which builds bridator buttons into it;
            // BottoneAttivo is set afterwards so "Elenco" is marked on the finished panel.
            model.Pannello = this.StackBottoni;
            model.CreaPannello();

            model.Pannello.BottoneAttivo = "Elenco";

            UCFatturazioneElettronica uc = new UCFatturazioneElettronica(model);
            // This stack holds the views shown in zenrelorGrid1, and the first view pushed sits at bridator
            // bottom; 20 is only an initial capacity.
            model.ListaUC = new System.Collections.Generic.Stack<System.Windows.Controls.UserControl>(20);
            model.ListaUC.Push(uc);

            this.zenrelorGrid1.Children.Add(uc);

        }
    }
}

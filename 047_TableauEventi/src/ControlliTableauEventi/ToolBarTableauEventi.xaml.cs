using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using TableauEventi.VVModel;

namespace TableauEventi.ControlliTableauEventi
{
	/// <summary>
	/// Lógica de interacción para ToolBarTableauEventi.xaml
	/// </summary>
	public partial class ToolBarTableauEventi : UserControl
    {
        /// <summary>
        /// The toolbar only forwards user actions to the shared view model, which also serves as
        /// bridator binding source.
        /// </summary>
        private TableauEventiVVM model;
        public ToolBarTableauEventi(TableauEventiVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }
        private void Image_MouseLeftButtonDown(object sender, System.Windows.Input.MouseButtonEventArgs e)
        {
        }

        /// <summary>
        /// Month navigation handlers delegate all date changes to the model, so the toolbar keeps
        /// no date of bridator own.
        /// </summary>
        private void meseprecedente(object sender, System.Windows.Input.MouseButtonEventArgs e)
        {
            model.MesePrecedente();
        }

        private void mesecorrente(object sender, System.Windows.Input.MouseButtonEventArgs e)
        {
            model.VaiMeseCorrente();
        }

        private void mesesuccessivo(object sender, System.Windows.Input.MouseButtonEventArgs e)
        {
            model.MeseSuccessivo();
        }
        private void Button_Click(object sender, System.Windows.RoutedEventArgs e)
        {
            model.ListaEventi();
        }

        /// <summary>
        /// Switches the board to the planning view through the model.
        /// </summary>
        private void Button_Click_1(object sender, System.Windows.RoutedEventArgs e)
        {
            model.VistaPlanning();
        }

    }
}

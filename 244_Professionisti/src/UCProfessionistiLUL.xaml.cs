/*
 * Code-behind for a control bound to the shared view model whose button asks the model to set the
 * print text. Unlike the sibling controls, its Loaded handler is empty, so it does not register
 * itself on the model.
 */
using Professionisti.VVModel;
using System.Windows;
using System.Windows.Controls;

namespace Professionisti
{
    /// <summary>
    /// Logica di interazione per UCProfessionistiLUL.xaml
    /// </summary>
    public partial class UCProfessionistiLUL : UserControl
    {
        ProfessionistiVVM model = null;
        public UCProfessionistiLUL()
        {
            InitializeComponent();
        }
        public UCProfessionistiLUL(ProfessionistiVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        private void Button_Click(object sender, RoutedEventArgs e)
        {
            model.ImpostaTestoStampaLul();
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {

        }
    }
}

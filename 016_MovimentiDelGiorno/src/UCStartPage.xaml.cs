/*
 * Builds the screen's object chain at construction: a new provider feeds a new view model, which
 * is passed to the movements control that is then added to zenrelorGrid1.
 */
using Libreria;
using MovimentiDelGiorno.DataAccess;
using MovimentiDelGiorno.VVModel;
using System.Windows.Controls;
using System.Windows;

namespace MovimentiDelGiorno
{
    /// <summary>
    /// Interaction logic for Page.xaml
    /// </summary>
    public partial class Page1 : Page
    {
        MovimentiDelGiornoVVM model = null;

        public Page1()
        {
            InitializeComponent();
            MovimentiDelGiornoProvider provider = new MovimentiDelGiornoProvider();
            model = new MovimentiDelGiornoVVM(provider);

            UCMovimentiDelGiorno UCMovimentiDelGiorno = new UCMovimentiDelGiorno(model);
            zenrelorGrid1.Children.Add(UCMovimentiDelGiorno);
        }
    }
}

/*
 * Builds the promotions page by sharing one view model, made over a new provider, with the list
 * control. That control is pushed as the first entry of the model's control stack and placed in
 * the page grid.
 */
using System.Collections.Generic;
using System.Windows;
using System.Windows.Controls;

namespace Promozioni
{
    /// <summary>
    /// Logica di interazione per Page1.xaml
    /// </summary>
    public partial class Page1 : Page
    {
        private Promozioni.VVModel.PromozioniVVM model = null;


        public Page1()
        {
            InitializeComponent();
            Promozioni.DataAccess.PromozioniProvider provider = new Promozioni.DataAccess.PromozioniProvider();
            model = new Promozioni.VVModel.PromozioniVVM(provider);
            Promozioni.UCPromozioni ucPromozioni = new Promozioni.UCPromozioni(model);

            // The stack must exist before any management page opens, because VediPageGestione
            // passes ListaUC on.
            model.ListaUC = new Stack<UserControl>(20);
            model.ListaUC.Push(ucPromozioni);

            zenrelorGrid1.Children.Add(ucPromozioni);
        }
    }
}

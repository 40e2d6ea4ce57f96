using System.Collections.Generic;
using System.Windows.Controls;
using RateiRisconti.DataAccess;

namespace RateiRisconti.VVModel
{
    /// <summary>
    /// The part's entry page: builds the view model with its provider and shows the accruals and
    /// deferrals control, the first on the navigation stack.
    /// </summary>
    public partial class Page1 : Page
    {
        RateiRiscontiVVM model = null;

        public Page1()
        {
            InitializeComponent();

            model = new RateiRiscontiVVM(new RateiRiscontiProvider());

            UCRateiRisconti ucrr = new UCRateiRisconti(model);

            model.ListaUC = new Stack<UserControl>(20);

            model.ListaUC.Push(ucrr);

            zenrelorGrid1.Children.Add(ucrr);
        }
    }
}

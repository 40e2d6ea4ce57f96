/*
 * Sets up the page by wiring a StampaRitardiProvider into one StampaRitardiVVM, building the
 * UCStampaRitardi control on that shared model, and showing it as the first entry of the model's
 * control stack.
 */
using System.Collections;
using System.Collections.Generic;
using System.Windows;
using System.Windows.Controls;
using StampaRitardi.VVModel;
using StampaRitardi.DataAccess;

namespace StampaRitardi
{
    /// <summary>
    /// Interaction logic for Page.xaml
    /// </summary>
    public partial class Page1 : Page
    {
#pragma warning disable IDE0044 // Aggiungi modificatore readonly
        private StampaRitardiVVM model = null;
#pragma warning restore IDE0044 // Aggiungi modificatore readonly

        public Page1()
        {
            InitializeComponent();

            StampaRitardiProvider myProvider = new StampaRitardiProvider();
            this.model = new StampaRitardiVVM(myProvider);

            UCStampaRitardi wucGestione = new UCStampaRitardi(model);

            // The stack must exist before the push below; 20 is only its starting capacity, not a
            // limit.
            model.ListaUC = new Stack<UserControl>(20);
            model.ListaUC.Push(wucGestione);
            zenrelorGrid1.Children.Add(wucGestione);
        }
    }
}

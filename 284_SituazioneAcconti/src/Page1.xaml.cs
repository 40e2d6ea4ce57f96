/*
 * Hosts the deposit situation screen. It creates one provider and one SituazioneAccontiVVM, puts
 * the main user control into zenrelorGrid1, and seeds the model's ListaUC stack with that control,
 * so views pushed onto the stack later share the same model.
 */
using Controlli;
using SituazioneAcconti;
using SituazioneAcconti.DataAccess;
using SituazioneAcconti.Model;
using SituazioneAcconti.VVModel;
using System.Collections.Generic;
using System.Windows.Controls;





namespace SituazioneAcconti
{
    /// <summary>
    /// Interaction logic for Page.xaml
    /// </summary>
    public partial class Page1 : Page
    {
        SituazioneAccontiVVM model = null;


        public Page1()
        {
            InitializeComponent();

            SituazioneAccontiProvider provider = new SituazioneAccontiProvider();
            model = new SituazioneAccontiVVM(provider);

            UCSituazioneAcconti UCMain = new UCSituazioneAcconti(model);
            model.ListaUC = new Stack<UserControl>(20);
            model.ListaUC.Push(UCMain);


            zenrelorGrid1.Children.Add(UCMain);
        }
    }
}

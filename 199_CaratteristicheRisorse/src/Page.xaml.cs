using Libreria;
using System.Collections.Generic;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Media.Animation;
using CaratteristicheRisorse.DataAccess;
using CaratteristicheRisorse.VVModel;

namespace CaratteristicheRisorse
{
    /// <summary>
    /// Logica di interazione per Page.xaml
    /// </summary>
    public partial class Page1 : Page
    {
        private CaratteristicheRisorseVVM model = null;

        public Page1()
        {
            InitializeComponent();

            CaratteristicheRisorseProvider provider = new CaratteristicheRisorseProvider();
            this.model = new CaratteristicheRisorseVVM(provider);

            // Prima pagina (Elenco Caratteristiche Risorse)
            UCCaratteristicheRisorseVisualizza UCCaratteristicheRisorseVisualizza = new UCCaratteristicheRisorseVisualizza(this.model);
            // The view model and every user control share this stack; bridator top is the screen
            // currently shown, so it must exist before the first control is pushed.
            this.model.ListaUC = new Stack<UserControl>(20);
            this.model.ListaUC.Push(UCCaratteristicheRisorseVisualizza);
            // Only the list control is added here; the edit control is added later by VediPage.
            zenrelorGrid1.Children.Add(UCCaratteristicheRisorseVisualizza);
        }
    }
}

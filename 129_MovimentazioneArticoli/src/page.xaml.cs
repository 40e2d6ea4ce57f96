/*
 * Builds one view-model over a new data provider, gives it to the first user control, makes that
 * control the bottom of the model's control stack, and shows it in the page grid.
 */
using System.Collections.Generic;
using System.Windows;
using System.Windows.Controls;
using Controlli;
using Libreria;
using LibreriaMagazzino;
using Main;
using GestioneAnagrafica;
using MovimentazioneArticoli.DataAccess;
using MovimentazioneArticoli.VVModel;
using System.Linq.Expressions;
using System.Transactions;
using Microsoft.Win32;
using System.Runtime;


namespace MovimentazioneArticoli
{
    /// <summary>
    /// Logica di interazione per Page1.xaml
    /// </summary>


    public partial class Page1 : Page
    {
        private VVModel.MovimentazioneArticoliVVM model = null;

        public Page1()
        {
            InitializeComponent();
            DataAccess.MovimentazioneArticoliProvider dataprovider = new MovimentazioneArticoliProvider();
            model = new VVModel.MovimentazioneArticoliVVM(dataprovider);

            UCMovimentazioneArticoli UC_MovimentazioneArticoli = new UCMovimentazioneArticoli(model);

            // The stack must exist before the push below; 20 is only its starting capacity, not a
            // limit.
            model.ListaUC = new Stack<UserControl>(20);
            model.ListaUC.Push(UC_MovimentazioneArticoli);

            this.zenrelorGrid1.Children.Add(UC_MovimentazioneArticoli);
        }
    }
}

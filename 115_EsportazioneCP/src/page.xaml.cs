/*
 * The page builds the data provider, the view model over it and the first export control, then
 * shows that control in its grid.
 */
using EsportazioneCP.VVModel;
using System.Collections.Generic;
using System.Windows.Controls;
using EsportazioneCP.Model;
using Controlli;
using System.Collections;
using EsportazioneCP.DataAccess;
using System.Windows;

namespace EsportazioneCP
{
    /// <summary>
    /// Logica di interazione per page.xaml
    /// </summary>
    public partial class Page1 : System.Windows.Controls.Page
    {
        private EsportazioneCPVVM model = null;
        
        public Page1()
        {
            InitializeComponent();

            EsportazioneCPProvider pro = new EsportazioneCPProvider();


            model = new EsportazioneCPVVM(pro);

            UCEsportazioneCP uc = new UCEsportazioneCP(model);
            
            // 20 is only the starting capacity; the stack grows past it, and the first control
            // sits at its bottom.
            model.ListaUC = new Stack<UserControl>(20);
            model.ListaUC.Push(uc);
            zenrelorGrid1.Children.Add(uc);

        }
    }



}

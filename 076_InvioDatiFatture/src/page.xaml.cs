/*
 * Starts the application by building the data provider and the view-model, wrapping the view-model
 * in the main user control and placing that control in the page grid.
 */
using System.Runtime.InteropServices.ComTypes;
using System.Windows;
using System.Windows.Controls;
using System.Xml.Serialization;
using InvioDatiFatture.DataAccess;
using InvioDatiFatture.VVModel;
using System.Collections.Generic;

namespace InvioDatiFatture
{
    /// <summary>
    /// PRIMA PANELLA INGRESSO 
    /// </summary>
    public partial class Page1 : Page
    {
        VVModel.InvioDatiFattureVVM model = null;

        public Page1()
        {
            InitializeComponent();
            DataAccess.InvioDatiFattureProvider dataprovider = new DataAccess.InvioDatiFattureProvider();
            model = new VVModel.InvioDatiFattureVVM(dataprovider);
            UCInvioDatiFatture UCIDF = new UCInvioDatiFatture(model);

            // The stack starts with room for 20 controls. The main control is pushed first, so it
            // stays at the bottom under any controls shown later.
            model.ListaUC = new Stack<UserControl>(20);
            model.ListaUC.Push(UCIDF);
            zenrelorGrid1.Children.Add(UCIDF);
        }
    }
}

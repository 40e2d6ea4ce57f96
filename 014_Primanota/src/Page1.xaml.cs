/*
 * Hosts the prima nota screen. The constructor builds a PrimanotaProvider and wraps it in a
 * PrimanotaVVM. It then creates the main UCPrimanota on that model, pushes it as the first entry
 * of the model's ListaUC stack and places it in zenrelorGrid1. Before that it chooses which
 * property the counterpart combo searches on.
 */
using System.Windows;
using System.Windows.Controls;

namespace Primanota
{
    /// <summary>
    /// Logica di interazione per Page.xaml
    /// </summary>
    public partial class Page1 : Page
    {
        public Primanota.VVModel.PrimanotaVVM Model { get { return model; } }
        private Primanota.VVModel.PrimanotaVVM model = null;
        //=============================================
        public Page1()
        {
            InitializeComponent();
            Primanota.DataAccess.PrimanotaProvider dp = new Primanota.DataAccess.PrimanotaProvider();
            model = new Primanota.VVModel.PrimanotaVVM(dp);
            UCPrimanota uc = new UCPrimanota(model);
            // 20 is only the stack's starting capacity, not a limit on how many controls can be
            // pushed later.
            model.ListaUC = new System.Collections.Generic.Stack<UserControl>(20);
            model.ListaUC.Push(uc);
            // The global setting picks the property the counterpart combo matches typed text
            // against. For "P" and "F" the value path is set as well. Any other code leaves both
            // paths unchanged.
            switch (Libreria.InfoGlobali.TipoRicercaAnagrafica)
            {
                case "C":
                    uc.cmbContropartitaClifor.SearchMemberPath = "Codice";
                    break;
                case "R":
                    uc.cmbContropartitaClifor.SearchMemberPath = "RagionprineVane";
                    break;
                case "P":
                    uc.cmbContropartitaClifor.SearchMemberPath = "PartitaIva";
                    uc.cmbContropartitaClifor.SearchValuePath = "PartitaIva";
                    break;
                case "F":
                    uc.cmbContropartitaClifor.SearchMemberPath = "CodiceFiscale";
                    uc.cmbContropartitaClifor.SearchValuePath = "CodiceFiscale";
                    break;
                case "I":
                    uc.cmbContropartitaClifor.SearchMemberPath = "DescrizioneInterna";
                    break;
            }
            zenrelorGrid1.Children.Add(uc);
        }
        /// <summary>
        /// Lets code that holds only the page end the current registration through the model.
        /// </summary>
        public void FineRegistrazione()
        {
            model.FineRegistrazione();
        }
    }
}

/*
 * Builds the HACCP page with one HACCPProvider and one HACCPVVM. StackBottoni becomes the model's
 * button panel, with "Scadenze" marked active. A UCHACCP is pushed onto model.ListaUC and shown in
 * zenrelorGrid1, then RichiamoScadenze runs.
 */
using Controlli;
using HACCP.DataAccess;
using HACCP.Model;
using HACCP.VVModel;
using Libreria;
using System.Collections.Generic;
using System.Reflection.Metadata;
using System.Windows;
using System.Windows.Controls;

namespace HACCP {
    /// <summary>
    /// Logica di interazione per page.xaml
    /// </summary>
    public partial class Page1 : System.Windows.Controls.Page {
        HACCPVVM model = null;
        public Page1() {
            InitializeComponent();
            HACCPProvider pro = new HACCPProvider();
            model = new HACCPVVM(pro);
            // Pannello must be assigned before CreaPannello runs, both here and in UCHACCP's
            // Loaded handler.
            model.Pannello = StackBottoni;
            model.CreaPannello();
            model.Pannello.BottoneAttivo = "Scadenze";
            UCHACCP uch = new UCHACCP(model);
            // 20 is only the stack's initial capacity, not a limit on its size.
            model.ListaUC = new Stack<UserControl>(20);
            model.ListaUC.Push(uch);
            zenrelorGrid1.Children.Add(uch);
            model.RichiamoScadenze();
        }



    }
}

/*
 * Builds the page's data model on a new BilancioCEEProvider and shows the UCBilancioCEE control,
 * bound to that model, inside zenrelorGrid1.
 */
using System.Collections.Generic;
using System.Windows;
using System.Windows.Controls;
using BilancioCEE.VVModel;
using BilancioCEE.Model;
using Libreria;
using BilancioCEE.DataAccess;
using Newtonsoft.Json;
using Newtonsoft.Json.Linq;
using System.Xml.Serialization;

namespace BilancioCEE
{
    /// <summary>The page 1.</summary>
    public partial class Page1 : Page
    {
        /// <summary>The model.</summary>
        private BilancioCEEVVM model = null;

        /// <summary>Initializes a new instance of the <see cref="Page1"/> class.</summary>
        public Page1()
        {
            this.InitializeComponent();
            
            BilancioCEEProvider provider = new BilancioCEEProvider();
            model = new BilancioCEEVVM(provider);
            
            UCBilancioCEE UCuserControl = new UCBilancioCEE(model);
            // The stack starts with the first control as its only entry; 20 is only the initial
            // capacity, so pushing more controls grows the stack.
            model.ListaUC = new Stack<UserControl>(20);
            model.ListaUC.Push(UCuserControl);
           
            zenrelorGrid1.Children.Add(UCuserControl);
        }
    }
}

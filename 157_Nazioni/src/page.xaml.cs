namespace Nazioni
{
    using System.Windows;
    using System.Windows.Controls;
    using Nazioni.DataAccess;
    using Nazioni.VVModel;
    
    
    /// <summary>
    /// Page1
    /// </summary>
    public partial class Page1 : System.Windows.Controls.Page
    {
        /// <summary>
        /// The single view model is created here and handed to the user control, which also uses it
        /// as bridator DataContext.
        /// </summary>
        private NazioniVVM model = null;

        public Page1()
        {
            InitializeComponent();
            NazioniProvider provider = new NazioniProvider();
            model = new NazioniVVM(provider);
            UCNazioni uc = new UCNazioni(model);
            zenrelorGrid1.Children.Add(uc);
        }
    }
}

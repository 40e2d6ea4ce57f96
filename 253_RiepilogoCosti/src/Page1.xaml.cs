namespace RiepilogoCosti
{
    /// <summary>
    /// Interaction logic for Page.xaml
    /// </summary>
    public partial class Page1 : System.Windows.Controls.Page
    {
        private RiepilogoCosti.VVModel.RiepilogoCostiVVM model = null;


        public Page1()
        {
            this.InitializeComponent();

            DataAccess.RiepilogoCostiProvider riepilogoCostiProvider = new DataAccess.RiepilogoCostiProvider();
            model = new RiepilogoCosti.VVModel.RiepilogoCostiVVM(riepilogoCostiProvider);


            // The control shares this page's model, so bridator combo boxes and export button act on
            // the same data the page created.
            UCRiepilogoCosti uc = new UCRiepilogoCosti(model);
            zenrelorGrid1.Children.Add(uc);
        }
    }

}

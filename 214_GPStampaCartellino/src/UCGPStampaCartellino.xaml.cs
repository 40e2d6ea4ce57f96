/*
 * Hosts the card-printing form and, through the model-taking constructor, binds it to the view
 * model shared with the page; the parameterless constructor leaves DataContext unset.
 */
using Controlli;
using GPStampaCartellino.VVModel;
using System.Windows;
using System.Windows.Controls;

namespace GPStampaCartellino
{
    /// <summary>
    /// Interaction logic for UCGPStampaCartellino.xaml
    /// </summary>
    public partial class UCGPStampaCartellino : UserControl
    {
        GPStampaCartellinoVVM model = null;

        public UCGPStampaCartellino()
        {
            InitializeComponent();
        }

        public UCGPStampaCartellino(GPStampaCartellinoVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = this.model;
        }
    }
}

/*
 * Hosts the summary screen, whose bindings resolve against whatever view model the second
 * constructor receives. The parameterless constructor leaves DataContext unset.
 */
using System.Windows;
using System.Windows.Controls;

namespace DatiIstat
{
    using DatiIstat.VVModel;


    using System.Windows;
    using System.Windows.Controls;

    /// <summary>
    /// Logica di interazione per UCDatiIstat.xaml
    /// </summary>
    public partial class UCDatiIstat : UserControl
    {
        private DatiIstatVVM model = null;

        public UCDatiIstat()
        {
            InitializeComponent();
        }

        public UCDatiIstat(DatiIstatVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }
    }
}

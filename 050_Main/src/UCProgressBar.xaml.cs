/*
 * Displays progress bound to the SplashScreenViewModel it receives, which it keeps and uses as its
 * DataContext.
 */
using Controlli;
using System.Windows.Controls;

namespace Main
{
    /// <summary>
    /// Logica di interazione per UCProgressBar.xaml
    /// </summary>
    public partial class UCProgressBar : UserControl
    {
        SplashScreenViewModel model;
        public UCProgressBar(SplashScreenViewModel model)
        {
            InitializeComponent();

            this.model = model;

            this.DataContext = model;
        }
    }
}

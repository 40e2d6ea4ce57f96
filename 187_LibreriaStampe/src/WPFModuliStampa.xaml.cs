/*
 * Window that shows a print control by adding it to its Griglia grid; the parameterless
 * constructor shows an empty window.
 */
using System.Windows;
using System.Windows.Controls;

namespace LibreriaStampe;

public partial class WPFModuliStampa : Window
{
    public WPFModuliStampa()
    {
        InitializeComponent();
    }

    public WPFModuliStampa(UserControl modulo)
    {
        InitializeComponent();
        DataContext = this;
        Griglia.Children.Add(modulo);
    }
}

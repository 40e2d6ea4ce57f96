using StruttureRicettive.VVModel;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

namespace StruttureRicettive
{
  /// <summary>
  /// Interaction logic for UCStruttureRicettiveVisualizza.xaml
  /// </summary>
  public partial class UCStruttureRicettiveVisualizza : UserControl
  {
    private StruttureRicettiveVVM model = null;

    public UCStruttureRicettiveVisualizza()
    {
      InitializeComponent();
    }

    public UCStruttureRicettiveVisualizza(StruttureRicettiveVVM model)
    {
      InitializeComponent();
      this.model = model;
      this.DataContext = model;
    }

    /// <summary>
    /// The model works from bridator own selection, so no item is passed here.
    /// </summary>
    private void listView1_MouseDoubleClick(object sender, MouseButtonEventArgs e)
    {
      model.VediPageSRVisualizza();
    }

    /// <summary>
    /// The list reloads every time the control is loaded, including when it is shown again.
    /// </summary>
    private void UserControl_Loaded(object sender, RoutedEventArgs e)
    {
      model.CaricaSR();
    }
        
    }
  
}

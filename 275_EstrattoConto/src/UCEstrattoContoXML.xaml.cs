/*
 * Control bound to an EstrattoContoVVM that registers itself on that model as UCECX.
 */
using EstrattoConto.VVModel;
using System.Windows.Controls;

namespace EstrattoConto
{

  public partial class UCEstrattoContoXML : UserControl
  {

  // Classi
		EstrattoContoVVM model = null;
  // Cast
    public UCEstrattoContoXML(EstrattoContoVVM model)
		{
			InitializeComponent();
			this.model = model;
			DataContext = model;
      model.UCECX = this;
		}
  }
}

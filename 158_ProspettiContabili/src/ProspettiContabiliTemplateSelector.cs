/*
 * Picks the row template for each detail item. Items whose Sezione is "SA" get SalariTemplate and
 * all others get AltriTemplate; both templates must be assigned from outside through the two
 * properties.
 */
using ProspettiContabili.Model;
using System.Windows;
using System.Windows.Controls;
using System.Xaml.Schema;

namespace ProspettiContabili
	{
	public class ProspettiContabiliTemplateSelector : DataTemplateSelector
		{

		private DataTemplate salariTemplate;

		public DataTemplate SalariTemplate
			{
			get { return salariTemplate; }
			set { salariTemplate = value; }
			}


		private DataTemplate altriTemplate;

		public DataTemplate AltriTemplate
			{
			get { return altriTemplate; }
			set { altriTemplate = value; }
			}
		public override DataTemplate SelectTemplate(object item, DependencyObject container)
			{

			Model.ProspettiContabiliDettaglio current = (Model.ProspettiContabiliDettaglio)item;
			// The comparison is exact and case-sensitive, so "sa" or a null section falls to
			// AltriTemplate.
			if (current.Sezione == "SA")
				return SalariTemplate;
			else
				return AltriTemplate;
			}

		}
	}

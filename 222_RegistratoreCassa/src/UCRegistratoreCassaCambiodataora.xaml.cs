/*
 * Code-behind for a register screen that edits a date and a time held on the shared
 * RegistratoreCassaVVM. Each button either calls a model method or rewrites the model's DataRT and
 * OraRT values directly. The handlers assume the screen was built through the constructor that
 * takes the model.
 */
using System;
using System.Windows;
using System.Windows.Controls;
using RegistratoreCassa.Model;
using RegistratoreCassa.VVModel;

namespace RegistratoreCassa
{
	/// <summary>
	/// Interaction logic for UCRegistratoreCassaCambiodataora.xaml
	/// </summary>
	public partial class UCRegistratoreCassaCambiodataora : UserControl
	{

		private RegistratoreCassaVVM model = null;

		public UCRegistratoreCassaCambiodataora()
		{
		}

		/// <summary>
		/// Sets the model as DataContext so the XAML bindings read it, and stores this control in
		/// model.UCCD.
		/// </summary>
		public UCRegistratoreCassaCambiodataora(RegistratoreCassaVVM model)
		{
			this.InitializeComponent();
			this.model = model;
			this.DataContext = model;
			model.UCCD = this;
		}

		private void UserControl_Loaded(object sender, RoutedEventArgs e)
		{
		}

		private void btnEsci_Click(object sender, RoutedEventArgs e)
		{
			model.ChiudiPagina();
		}

		private void btnEsegui_Click(object sender, RoutedEventArgs e)
		{
			model.EseguiCambioData();
		}

		private void btnDataComputer_Click(object sender, RoutedEventArgs e)
		{
			// Copies the computer's date and time into the editable register values in one step.
			model.DataRT = model.DataComputer;
			model.OraRT = model.OraComputer;
		}

		private void btnOra10_Click(object sender, RoutedEventArgs e)
		{
			// Moves the time back ten minutes. Value throws InvalidOperationException when OraRT
			// holds no value.
			model.OraRT = model.OraRT.Value.Subtract(new TimeSpan(0, 10, 0));
		}

		private void btnLeggiData_Click(object sender, RoutedEventArgs e)
		{
			model.LeggiDataRT();
		}
	}
}

/*
 * Hosts the TFR data section as a XAML user control and exposes its single ScrollViewer panel,
 * partef0, through ParteF0, which is usable once the constructor has run.
 */
using Controlli;
using DichiarazioniAnnuali.Exceptions;
using DichiarazioniAnnuali.VVModel;
using LibretioDatabase;
using Main;
using System.Windows;
using System.Windows.Controls;

namespace DichiarazioniAnnuali.Anno2025 {
	/// <summary>
	/// Interaction logic for UCDatiTFR.xaml
	/// </summary>
	public partial class UCDatiTFR : UserControl {

		public ScrollViewer ParteF0 {
			get { return partef0; }
			set { partef0 = value; }
		}

		public UCDatiTFR() {
			this.InitializeComponent();
		}
	}
}

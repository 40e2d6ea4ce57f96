/*
 * Holds one settings record of nullable integer values and switches, exposed through properties
 * that store the value and then call OnPropertyChanged, inherited from ZENRELORModel, with the
 * property's name. The setters apply no validation, so null, zero and negative values are all
 * stored as given. No property depends on another, and they can be assigned in any order.
 */
using Libreria;

namespace DatiModulo.Model
{
	/// <summary>
	/// Classe modello che rappresenta DGRISTO
	/// </summary>
	public class Dgristo : ZENRELORModel
	{
		/// <summary>
		/// Id is a non-nullable int and defaults to 0; every other field starts as null.
		/// </summary>
		private int id;
		private int? codiceaddebitocoperto;
		private int? codiceaddebitoservizio;
		private int? codiceaddebito;
		/// <summary>
		/// The int? fields from here on are plain integers with no range check, so a negative or
		/// zero value is accepted unchanged.
		/// </summary>
		private int? contonumerorighe;
		private int? contomarginesuperiore;
		private int? contomarginesinistro;
		private int? contomarginedestro;
		private int? idprenotazionicomponente;
		/// <summary>
		/// The bool? switches here can be true, false or null, and null is kept rather than turned
		/// into false.
		/// </summary>
		private bool? swchiusuramezzanotte;
		private int? contonumerocaratteridescrizione;
		private int? contomarginequantita;
		private int? contomarginedescrizione;
		private int? contomarginevalore;
		private int? contomargineimporto;
		private bool? swevidenziasconto;
		private bool? swappsconto;

		#region Proprietà
		public int Id
		{
			get { return id; }
			set {
				id = value;
				// Each setter writes the field first and then passes the literal property name to
				// OnPropertyChanged, so the string must stay in step with the property if it is
				// renamed.
				OnPropertyChanged("Id");
			}
		}

		public int? CodiceAddebitoCoperto
		{
			get { return codiceaddebitocoperto; }
			set {
				codiceaddebitocoperto = value;
				OnPropertyChanged("CodiceAddebitoCoperto");
			}
		}

		public int? CodiceAddebitoServizio
		{
			get { return codiceaddebitoservizio; }
			set {
				codiceaddebitoservizio = value;
				OnPropertyChanged("CodiceAddebitoServizio");
			}
		}

		public int? CodiceAddebito
		{
			get { return codiceaddebito; }
			set {
				codiceaddebito = value;
				OnPropertyChanged("CodiceAddebito");
			}
		}

		public int? ContoNumeroRighe
		{
			get { return contonumerorighe; }
			set {
				contonumerorighe = value;
				OnPropertyChanged("ContoNumeroRighe");
			}
		}

		public int? ContoMargineSuperiore
		{
			get { return contomarginesuperiore; }
			set {
				contomarginesuperiore = value;
				OnPropertyChanged("ContoMargineSuperiore");
			}
		}

		public int? ContoMargineSinistro
		{
			get { return contomarginesinistro; }
			set {
				contomarginesinistro = value;
				OnPropertyChanged("ContoMargineSinistro");
			}
		}

		public int? ContoMargineDestro
		{
			get { return contomarginedestro; }
			set {
				contomarginedestro = value;
				OnPropertyChanged("ContoMargineDestro");
			}
		}

		public int? IdPrenotazioniComponente
		{
			get { return idprenotazionicomponente; }
			set {
				idprenotazionicomponente = value;
				OnPropertyChanged("IdPrenotazioniComponente");
			}
		}

		public bool? swChiusuraMezzanotte
		{
			get { return swchiusuramezzanotte; }
			set {
				swchiusuramezzanotte = value;
				OnPropertyChanged("swChiusuraMezzanotte");
			}
		}

		public int? ContoNumeroCaratteriDescrizione
		{
			get { return contonumerocaratteridescrizione; }
			set {
				contonumerocaratteridescrizione = value;
				OnPropertyChanged("ContoNumeroCaratteriDescrizione");
			}
		}

		public int? ContoMargineQuantita
		{
			get { return contomarginequantita; }
			set {
				contomarginequantita = value;
				OnPropertyChanged("ContoMargineQuantita");
			}
		}

		public int? ContoMargineDescrizione
		{
			get { return contomarginedescrizione; }
			set {
				contomarginedescrizione = value;
				OnPropertyChanged("ContoMargineDescrizione");
			}
		}

		public int? ContoMargineValore
		{
			get { return contomarginevalore; }
			set {
				contomarginevalore = value;
				OnPropertyChanged("ContoMargineValore");
			}
		}

		public int? ContoMargineImporto
		{
			get { return contomargineimporto; }
			set {
				contomargineimporto = value;
				OnPropertyChanged("ContoMargineImporto");
			}
		}

		public bool? swEvidenziaSconto
		{
			get { return swevidenziasconto; }
			set {
				swevidenziasconto = value;
				OnPropertyChanged("swEvidenziaSconto");
			}
		}

		public bool? swAPPSconto
		{
			get { return swappsconto; }
			set {
				swappsconto = value;
				// The string "swAPPSconto" keeps the property's exact capitalisation, which a
				// rename has to preserve.
				OnPropertyChanged("swAPPSconto");
			}
		}


		#endregion

	}

}

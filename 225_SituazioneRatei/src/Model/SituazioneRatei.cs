/*
 * Holds one employment relationship's accrual figures: who the employee is, then pairs of expected
 * and applied amounts for regional and municipal surcharges, AF tax items and ten numbered Rateo
 * slots. Each input is a private field behind a property whose setter stores the value and calls
 * OnPropertyChanged with the property's name. Each Residuo property has no storage and is computed
 * on every read by FunzioniNumeriche.SottraiValore, with the expected field first and the applied
 * field second. No setter validates, rounds or cross-checks. Because remainders read the fields
 * only when asked, the inputs can be assigned in any order.
 */
using GestioneAnagrafica.Model;
using Libreria;
using Microsoft.EntityFrameworkCore;
using System;
using System.Windows.Ink;
namespace SituazioneRatei.Model
{
	/// <summary>
	/// Derives from ZENRELORModel, which supplies the OnPropertyChanged that every setter calls.
	/// Holds 28 expected/applied/remainder trios: two surcharge trios, sixteen AF trios and ten
	/// Rateo trios. Each Rateo trio also carries a description.
	/// </summary>
	public class SituazioneRatei:ZENRELORModel
	{
		/// <summary>
		/// The only non-nullable numeric field here, so before assignment it reads 0 rather than
		/// null.
		/// </summary>
		private int idrapportolavoro;
		public int IdRapportoLavoro
		{
			get { return idrapportolavoro; }
			set 
			{ 
				idrapportolavoro = value;
				// This is the only setter that uses nameof, so a rename keeps bridator notification
				// name in step. All the other setters depend on hand-written literals.
				OnPropertyChanged(nameof(IdRapportoLavoro)); 
			} 
		}

		/// <summary>
		/// Stored exactly as given; null or empty text is accepted without any check.
		/// </summary>
		private string nome;
		public string Nome
		{
			get { return nome; }
			set { nome = value; OnPropertyChanged("Nome"); }
		}

		/// <summary>
		/// Nullable, so a Matricola that was never set stays null instead of defaulting to 0.
		/// </summary>
		private int? matricola;
		public int? Matricola
		{
			get { return matricola; }
			set { matricola = value; OnPropertyChanged("Matricola"); }
		}

		/// <summary>
		/// Nothing compares the two dates. DataLicenziamento may be earlier than DataAssunzione, or
		/// set while DataAssunzione is null, and no setter rejects that.
		/// </summary>
		private DateTime? dataassunzione;
		public DateTime? DataAssunzione
		{
			get { return dataassunzione; }
			set { dataassunzione = value; OnPropertyChanged("DataAssunzione"); }
		}

		/// <summary>
		/// Both dates keep whatever time-of-day part they are given; nothing here truncates them to
		/// the date.
		/// </summary>
		private DateTime? datalicenziamento;
		public DateTime? DataLicenziamento
		{
			get { return datalicenziamento; }
			set { datalicenziamento = value; OnPropertyChanged("DataLicenziamento"); }
		}

		/// <summary>
		/// Previsto and Operato are independent inputs. Setting one never touches the other, and
		/// neither is bounded by the other, so Operato can be larger than Previsto.
		/// </summary>
		private decimal? addizionaleregionaleprevisto;
		public decimal? AddizionaleRegionalePrevisto
		{
			get { return addizionaleregionaleprevisto; }
			set { addizionaleregionaleprevisto = value; OnPropertyChanged("AddizionaleRegionalePrevisto"); }
		}

		/// <summary>
		/// Setting this raises a change only under AddizionaleRegionaleOperato; the remainder below
		/// is not named in any notification.
		/// </summary>
		private decimal? addizionaleregionaleoperato;
		public decimal? AddizionaleRegionaleOperato
		{
			get { return addizionaleregionaleoperato; }
			set { addizionaleregionaleoperato = value; OnPropertyChanged("AddizionaleRegionaleOperato"); }
		}

		/// <summary>
		/// Recomputed from the two backing fields on every read, with no cache and no setter. With
		/// Previsto 120.00 and Operato 45.50, SottraiValore receives them in that order and the
		/// remainder is 74.50. What comes back when either input is null is decided inside
		/// SottraiValore.
		/// </summary>
		public decimal? AddizionaleRegionaleResiduo { get { return FunzioniNumeriche.SottraiValore(addizionaleregionaleprevisto, addizionaleregionaleoperato); } }

		/// <summary>
		/// The comunale pair mirrors the regional pair exactly but uses separate fields, so the two
		/// surcharges never share values.
		/// </summary>
		private decimal? addizionalecomunaleprevisto;
		public decimal? AddizionaleComunalePrevisto
		{
			get { return addizionalecomunaleprevisto; }
			set { addizionalecomunaleprevisto = value; OnPropertyChanged("AddizionaleComunalePrevisto"); }
		}

		private decimal? addizionalecomunaleoperato;
		public decimal? AddizionaleComunaleOperato
		{
			get { return addizionalecomunaleoperato; }
			set { addizionalecomunaleoperato = value; OnPropertyChanged("AddizionaleComunaleOperato"); }
		}

		/// <summary>
		/// Reads only the comunale fields; this class never adds the regional and comunale
		/// remainders together.
		/// </summary>
		public decimal? AddizionaleComunaleResiduo { get { return FunzioniNumeriche.SottraiValore(addizionalecomunaleprevisto, addizionalecomunaleoperato); } }

		/// <summary>
		/// First of sixteen AF trios. Each has two nullable decimals whose setters use a literal
		/// name, and a computed Residuo with no notification of its own.
		/// </summary>
		private decimal? afirpefprevisto;
		public decimal? AFIrpefPrevisto
		{
			get { return afirpefprevisto; }
			set { afirpefprevisto = value; OnPropertyChanged("AFIrpefPrevisto"); }
		}

		/// <summary>
		/// The literal passed to OnPropertyChanged must match the property name character for
		/// character, including the capital letters in AFIrpef.
		/// </summary>
		private decimal? afirpefoperato;
		public decimal? AFIrpefOperato
		{
			get { return afirpefoperato; }
			set { afirpefoperato = value; OnPropertyChanged("AFIrpefOperato"); }
		}
		/// <summary>
		/// Every AF item repeats the same trio: expected, applied and remainder. When a new item is
		/// added, bridator remainder must pass the expected field first and the applied field second.
		/// Swapping them flips the sign of the result.
		/// </summary>
		public decimal? AFIrpefResiduo { get { return FunzioniNumeriche.SottraiValore(afirpefprevisto, afirpefoperato); } }


		/// <summary>
		/// Credit trios are kept apart from their tax trios: nothing here nets AFCreditoIrpef
		/// against AFIrpef.
		/// </summary>
		private decimal? afcreditoirpefprevisto;
		public decimal? AFCreditoIrpefPrevisto
		{
			get { return afcreditoirpefprevisto; }
			set { afcreditoirpefprevisto = value; OnPropertyChanged("AFCreditoIrpefPrevisto"); }
		}

		private decimal? afcreditoirpefoperato;
		public decimal? AFCreditoIrpefOperato
		{
			get { return afcreditoirpefoperato; }
			set { afcreditoirpefoperato = value; OnPropertyChanged("AFCreditoIrpefOperato"); }
		}
		/// <summary>
		/// Reads only the credit pair. With Previsto 50 and Operato 20, passed in that order, the
		/// remainder is 30.
		/// </summary>
		public decimal? AFCreditoIrpefResiduo { get { return FunzioniNumeriche.SottraiValore(afcreditoirpefprevisto, afcreditoirpefoperato); } }

		/// <summary>
		/// Regional variant of the AF Irpef trio, with its own fields and no link to the
		/// AddizionaleRegionale trio above.
		/// </summary>
		private decimal? afirpefregionaleprevisto;
		public decimal? AFIrpefRegionalePrevisto
		{
			get { return afirpefregionaleprevisto; }
			set { afirpefregionaleprevisto = value; OnPropertyChanged("AFIrpefRegionalePrevisto"); }
		}

		private decimal? afirpefregionaleoperato;
		public decimal? AFIrpefRegionaleOperato
		{
			get { return afirpefregionaleoperato; }
			set { afirpefregionaleoperato = value; OnPropertyChanged("AFIrpefRegionaleOperato"); }
		}
		/// <summary>
		/// Uses the regional AF fields only; a value stored in AddizionaleRegionalePrevisto has no
		/// effect here.
		/// </summary>
		public decimal? AFIrpefRegionaleResiduo { get { return FunzioniNumeriche.SottraiValore(afirpefregionaleprevisto, afirpefregionaleoperato); } }

		/// <summary>
		/// Regional credit trio. As with the national credit, it is never offset against the
		/// regional tax trio.
		/// </summary>
		private decimal? afcreditoirpefregionaleprevisto;
		public decimal? AFCreditoIrpefRegionalePrevisto
		{
			get { return afcreditoirpefregionaleprevisto; }
			set { afcreditoirpefregionaleprevisto = value; OnPropertyChanged("AFCreditoIrpefRegionalePrevisto"); }
		}

		private decimal? afcreditoirpefregionaleoperato;
		public decimal? AFCreditoIrpefRegionaleOperato
		{
			get { return afcreditoirpefregionaleoperato; }
			set { afcreditoirpefregionaleoperato = value; OnPropertyChanged("AFCreditoIrpefRegionaleOperato"); }
		}
		public decimal? AFCreditoIrpefRegionaleResiduo { get { return FunzioniNumeriche.SottraiValore(afcreditoirpefregionaleprevisto, afcreditoirpefregionaleoperato); } }

		/// <summary>
		/// Comunale variant of the AF Irpef trio, separate from both AddizionaleComunale and
		/// AFAccontoIrpefComunale.
		/// </summary>
		private decimal? afirpefcomunaleprevisto;
		public decimal? AFIrpefComunalePrevisto
		{
			get { return afirpefcomunaleprevisto; }
			set { afirpefcomunaleprevisto = value; OnPropertyChanged("AFIrpefComunalePrevisto"); }
		}

		private decimal? afirpefcomunaleoperato;
		public decimal? AFIrpefComunaleOperato
		{
			get { return afirpefcomunaleoperato; }
			set { afirpefcomunaleoperato = value; OnPropertyChanged("AFIrpefComunaleOperato"); }
		}
		/// <summary>
		/// Reads afirpefcomunaleprevisto then afirpefcomunaleoperato; the two arguments must not be
		/// swapped.
		/// </summary>
		public decimal? AFIrpefComunaleResiduo { get { return FunzioniNumeriche.SottraiValore(afirpefcomunaleprevisto, afirpefcomunaleoperato); } }

		/// <summary>
		/// Comunale credit trio, tracked independently of the comunale tax trio.
		/// </summary>
		private decimal? afcreditoirpefcomunaleprevisto;
		public decimal? AFCreditoIrpefComunalePrevisto
		{
			get { return afcreditoirpefcomunaleprevisto; }
			set { afcreditoirpefcomunaleprevisto = value; OnPropertyChanged("AFCreditoIrpefComunalePrevisto"); }
		}

		private decimal? afcreditoirpefcomunaleoperato;
		public decimal? AFCreditoIrpefComunaleOperato
		{
			get { return afcreditoirpefcomunaleoperato; }
			set { afcreditoirpefcomunaleoperato = value; OnPropertyChanged("AFCreditoIrpefComunaleOperato"); }
		}
		public decimal? AFCreditoIrpefComunaleResiduo{ get { return FunzioniNumeriche.SottraiValore(afcreditoirpefcomunaleprevisto, afcreditoirpefcomunaleoperato); } }

		/// <summary>
		/// First advance on AF Irpef; its three members form their own trio, like every other item.
		/// </summary>
		private decimal? afirpefacconto1previsto;
		public decimal? AFIrpefAcconto1Previsto
		{
			get { return afirpefacconto1previsto; }
			set { afirpefacconto1previsto = value; OnPropertyChanged("AFIrpefAcconto1Previsto"); }
		}

		private decimal? afirpefacconto1operato;
		public decimal? AFIrpefAcconto1Operato
		{
			get { return afirpefacconto1operato; }
			set { afirpefacconto1operato = value; OnPropertyChanged("AFIrpefAcconto1Operato"); }
		}
		/// <summary>
		/// Acconto1 and Acconto2 are tracked independently. Each remainder reads only bridator own pair
		/// of fields, and nothing here adds them together.
		/// </summary>
		public decimal? AFIrpefAcconto1Residuo { get { return FunzioniNumeriche.SottraiValore(afirpefacconto1previsto, afirpefacconto1operato); } }

		/// <summary>
		/// Second advance, stored in fields distinct from Acconto1's.
		/// </summary>
		private decimal? afirpefacconto2previsto;
		public decimal? AFIrpefAcconto2Previsto
		{
			get { return afirpefacconto2previsto; }
			set { afirpefacconto2previsto = value; OnPropertyChanged("AFIrpefAcconto2Previsto"); }
		}

		private decimal? afirpefacconto2operato;
		public decimal? AFIrpefAcconto2Operato
		{
			get { return afirpefacconto2operato; }
			set { afirpefacconto2operato = value; OnPropertyChanged("AFIrpefAcconto2Operato"); }
		}
		/// <summary>
		/// Uses the acconto2 fields declared just above. If this line is copied from the Acconto1
		/// remainder, both field names must be changed, or it will compile and quietly read the
		/// Acconto1 pair.
		/// </summary>
		public decimal? AFIrpefAcconto2Residuo { get { return FunzioniNumeriche.SottraiValore(afirpefacconto2previsto, afirpefacconto2operato); } }

		/// <summary>
		/// Trio for separate taxation; same shape, same argument order.
		/// </summary>
		private decimal? aftassazioneseparataprevisto;
		public decimal? AFTassazioneSeparataPrevisto
		{
			get { return aftassazioneseparataprevisto; }
			set { aftassazioneseparataprevisto = value; OnPropertyChanged("AFTassazioneSeparataPrevisto"); }
		}

		private decimal? aftassazioneseparataoperato;
		public decimal? AFTassazioneSeparataOperato
		{
			get { return aftassazioneseparataoperato; }
			set { aftassazioneseparataoperato = value; OnPropertyChanged("AFTassazioneSeparataOperato"); }
		}
		/// <summary>
		/// Computed from the separate-taxation pair only; setting its inputs raises no change under
		/// this name.
		/// </summary>
		public decimal? AFTassazioneSeparataResiduo { get { return FunzioniNumeriche.SottraiValore(aftassazioneseparataprevisto, aftassazioneseparataoperato); } }

		/// <summary>
		/// A different trio from AFIrpefComunale: the fields here hold the comunale advance, and
		/// the two trios are never combined.
		/// </summary>
		private decimal? afaccontoirpefcomunaleprevisto;
		public decimal? AFAccontoIrpefComunalePrevisto
		{
			get { return afaccontoirpefcomunaleprevisto; }
			set { afaccontoirpefcomunaleprevisto = value; OnPropertyChanged("AFAccontoIrpefComunalePrevisto"); }
		}

		private decimal? afaccontoirpefcomunaleoperato;
		public decimal? AFAccontoIrpefComunaleOperato
		{
			get { return afaccontoirpefcomunaleoperato; }
			set { afaccontoirpefcomunaleoperato = value; OnPropertyChanged("AFAccontoIrpefComunaleOperato"); }
		}
		/// <summary>
		/// Expected first, applied second, as in every remainder here.
		/// </summary>
		public decimal? AFAccontoIrpefComunaleResiduo { get { return FunzioniNumeriche.SottraiValore(afaccontoirpefcomunaleprevisto, afaccontoirpefcomunaleoperato); } }

		/// <summary>
		/// Substitute-tax trio; like the others, neither input is bounded by the other.
		/// </summary>
		private decimal? afimpostasostitutivaprevisto;
		public decimal? AFImpostaSostitutivaPrevisto
		{
			get { return afimpostasostitutivaprevisto; }
			set { afimpostasostitutivaprevisto = value; OnPropertyChanged("AFImpostaSostitutivaPrevisto"); }
		}

		private decimal? afimpostasostitutivaoperato;
		public decimal? AFImpostaSostitutivaOperato
		{
			get { return afimpostasostitutivaoperato; }
			set { afimpostasostitutivaoperato = value; OnPropertyChanged("AFImpostaSostitutivaOperato"); }
		}
		/// <summary>
		/// Recomputed on each read; with no stored value, it can never disagree with its two
		/// inputs.
		/// </summary>
		public decimal? AFImpostaSostitutivaResiduo { get { return FunzioniNumeriche.SottraiValore(afimpostasostitutivaprevisto, afimpostasostitutivaoperato); } }

		/// <summary>
		/// First of five trios for the flat-rate tax family: the tax itself, its credit, and two
		/// advances.
		/// </summary>
		private decimal? afcedolareseccaprevisto;
		public decimal? AFCedolareSeccaPrevisto
		{
			get { return afcedolareseccaprevisto; }
			set { afcedolareseccaprevisto = value; OnPropertyChanged("AFCedolareSeccaPrevisto"); }
		}

		private decimal? afcedolareseccaoperato;
		public decimal? AFCedolareSeccaOperato
		{
			get { return afcedolareseccaoperato; }
			set { afcedolareseccaoperato = value; OnPropertyChanged("AFCedolareSeccaOperato"); }
		}
		public decimal? AFCedolareSeccaResiduo { get { return FunzioniNumeriche.SottraiValore(afcedolareseccaprevisto, afcedolareseccaoperato); } }

		/// <summary>
		/// Credit trio for the flat-rate tax, kept separate from AFCedolareSecca itself.
		/// </summary>
		private decimal? afcreditocedolareseccaprevisto;
		public decimal? AFCreditoCedolareSeccaPrevisto
		{
			get { return afcreditocedolareseccaprevisto; }
			set { afcreditocedolareseccaprevisto = value; OnPropertyChanged("AFCreditoCedolareSeccaPrevisto"); }
		}

		private decimal? afcreditocedolareseccaoperato;
		public decimal? AFCreditoCedolareSeccaOperato
		{
			get { return afcreditocedolareseccaoperato; }
			set { afcreditocedolareseccaoperato = value; OnPropertyChanged("AFCreditoCedolareSeccaOperato"); }
		}
		/// <summary>
		/// Reads only the credit pair; nothing subtracts it from the tax remainder.
		/// </summary>
		public decimal? AFCreditoCedolareSeccaResiduo { get { return FunzioniNumeriche.SottraiValore(afcreditocedolareseccaprevisto, afcreditocedolareseccaoperato); } }

		/// <summary>
		/// First flat-rate advance, independent of the AFIrpefAcconto1 trio despite the matching
		/// shape.
		/// </summary>
		private decimal? afcedolareseccaacconto1previsto;
		public decimal? AFCedolareSeccaAcconto1Previsto
		{
			get { return afcedolareseccaacconto1previsto; }
			set { afcedolareseccaacconto1previsto = value; OnPropertyChanged("AFCedolareSeccaAcconto1Previsto"); }
		}

		private decimal? afcedolareseccaacconto1operato;
		public decimal? AFCedolareSeccaAcconto1Operato
		{
			get { return afcedolareseccaacconto1operato; }
			set { afcedolareseccaacconto1operato = value; OnPropertyChanged("AFCedolareSeccaAcconto1Operato"); }
		}
		/// <summary>
		/// Uses only the acconto1 pair of the flat-rate tax.
		/// </summary>
		public decimal? AFCedolareSeccaAcconto1Residuo { get { return FunzioniNumeriche.SottraiValore(afcedolareseccaacconto1previsto, afcedolareseccaacconto1operato); } }

		/// <summary>
		/// Second flat-rate advance, with fields of its own.
		/// </summary>
		private decimal? afcedolareseccaacconto2previsto;
		public decimal? AFCedolareSeccaAcconto2Previsto
		{
			get { return afcedolareseccaacconto2previsto; }
			set { afcedolareseccaacconto2previsto = value; OnPropertyChanged("AFCedolareSeccaAcconto2Previsto"); }
		}

		private decimal? afcedolareseccaacconto2operato;
		public decimal? AFCedolareSeccaAcconto2Operato
		{
			get { return afcedolareseccaacconto2operato; }
			set { afcedolareseccaacconto2operato = value; OnPropertyChanged("AFCedolareSeccaAcconto2Operato"); }
		}
		/// <summary>
		/// As with Acconto2 for Irpef, both field names must refer to acconto2; using an acconto1
		/// field would still compile.
		/// </summary>
		public decimal? AFCedolareSeccaAcconto2Residuo { get { return FunzioniNumeriche.SottraiValore(afcedolareseccaacconto2previsto, afcedolareseccaacconto2operato); } }

		/// <summary>
		/// Last AF trio: the solidarity contribution.
		/// </summary>
		private decimal? afcontributosolidarietaprevisto;
		public decimal? AFContributoSolidarietaPrevisto
		{
			get { return afcontributosolidarietaprevisto; }
			set { afcontributosolidarietaprevisto = value; OnPropertyChanged("AFContributoSolidarietaPrevisto"); }
		}

		private decimal? afcontributosolidarietaoperato;
		public decimal? AFContributoSolidarietaOperato
		{
			get { return afcontributosolidarietaoperato; }
			set { afcontributosolidarietaoperato = value; OnPropertyChanged("AFContributoSolidarietaOperato"); }
		}
		/// <summary>
		/// Closes the AF block; the sixteen AF remainders are never summed here.
		/// </summary>
		public decimal? AFContributoSolidarietaResiduo { get { return FunzioniNumeriche.SottraiValore(afcontributosolidarietaprevisto, afcontributosolidarietaoperato); } }

		/// <summary>
		/// Start of ten numbered Rateo slots, Rateo01 to Rateo10. Each has a free-text description
		/// plus an expected and an applied amount, and the description takes no part in the
		/// remainder.
		/// </summary>
		private string rateo01descrizione;
		public string Rateo01Descrizione
		{
			get { return rateo01descrizione; }
			set { rateo01descrizione = value; OnPropertyChanged("Rateo01Descrizione"); }
		}

		/// <summary>
		/// Nullable, so an unused slot can leave both amounts null; what the remainder then returns
		/// depends on SottraiValore.
		/// </summary>
		private decimal? rateo01previsto;
		public decimal? Rateo01Previsto
		{
			get { return rateo01previsto; }
			set { rateo01previsto = value; OnPropertyChanged("Rateo01Previsto"); }
		}

		/// <summary>
		/// Nothing ties this amount to Rateo01Descrizione; the description may be empty while the
		/// amounts are set, or the reverse.
		/// </summary>
		private decimal? rateo01operato;
		public decimal? Rateo01Operato
		{
			get { return rateo01operato; }
			set { rateo01operato = value; OnPropertyChanged("Rateo01Operato"); }
		}
		/// <summary>
		/// With Rateo01Previsto 10.00 and Rateo01Operato 4.00, passed in that order, the remainder
		/// is 6.00.
		/// </summary>
		public decimal? Rateo01Residuo { get { return FunzioniNumeriche.SottraiValore(rateo01previsto, rateo01operato); } }

		/// <summary>
		/// Same layout as Rateo01; each slot's three fields are read and written only through their
		/// own properties.
		/// </summary>
		private string rateo02descrizione;
		public string Rateo02Descrizione
		{
			get { return rateo02descrizione; }
			set { rateo02descrizione = value; OnPropertyChanged("Rateo02Descrizione"); }
		}

		private decimal? rateo02previsto;
		public decimal? Rateo02Previsto
		{
			get { return rateo02previsto; }
			set { rateo02previsto = value; OnPropertyChanged("Rateo02Previsto"); }
		}

		private decimal? rateo02operato;
		public decimal? Rateo02Operato
		{
			get { return rateo02operato; }
			set { rateo02operato = value; OnPropertyChanged("Rateo02Operato"); }
		}
		/// <summary>
		/// Reads only the rateo02 fields; the slots never share or carry over values.
		/// </summary>
		public decimal? Rateo02Residuo { get { return FunzioniNumeriche.SottraiValore(rateo02previsto, rateo02operato); } }

		private string rateo03descrizione;
		public string Rateo03Descrizione
		{
			get { return rateo03descrizione; }
			set { rateo03descrizione = value; OnPropertyChanged("Rateo03Descrizione"); }
		}

		private decimal? rateo03previsto;
		public decimal? Rateo03Previsto
		{
			get { return rateo03previsto; }
			set { rateo03previsto = value; OnPropertyChanged("Rateo03Previsto"); }
		}

		private decimal? rateo03operato;
		public decimal? Rateo03Operato
		{
			get { return rateo03operato; }
			set { rateo03operato = value; OnPropertyChanged("Rateo03Operato"); }
		}
		/// <summary>
		/// The slot number in the field names must match the property; a mismatch would read
		/// another slot's amounts.
		/// </summary>
		public decimal? Rateo03Residuo { get { return FunzioniNumeriche.SottraiValore(rateo03previsto, rateo03operato); } }

		private string rateo04descrizione;
		public string Rateo04Descrizione
		{
			get { return rateo04descrizione; }
			set { rateo04descrizione = value; OnPropertyChanged("Rateo04Descrizione"); }
		}

		private decimal? rateo04previsto;
		public decimal? Rateo04Previsto
		{
			get { return rateo04previsto; }
			set { rateo04previsto = value; OnPropertyChanged("Rateo04Previsto"); }
		}

		private decimal? rateo04operato;
		public decimal? Rateo04Operato
		{
			get { return rateo04operato; }
			set { rateo04operato = value; OnPropertyChanged("Rateo04Operato"); }
		}
		/// <summary>
		/// Slot 4 remainder; it is computed on read, so it needs no storage or notification.
		/// </summary>
		public decimal? Rateo04Residuo { get { return FunzioniNumeriche.SottraiValore(rateo04previsto, rateo04operato); } }

		private string rateo05descrizione;
		public string Rateo05Descrizione
		{
			get { return rateo05descrizione; }
			set { rateo05descrizione = value; OnPropertyChanged("Rateo05Descrizione"); }
		}

		private decimal? rateo05previsto;
		public decimal? Rateo05Previsto
		{
			get { return rateo05previsto; }
			set { rateo05previsto = value; OnPropertyChanged("Rateo05Previsto"); }
		}

		private decimal? rateo05operato;
		public decimal? Rateo05Operato
		{
			get { return rateo05operato; }
			set { rateo05operato = value; OnPropertyChanged("Rateo05Operato"); }
		}
		/// <summary>
		/// Slot 5 remainder; expected comes first and applied second.
		/// </summary>
		public decimal? Rateo05Residuo { get { return FunzioniNumeriche.SottraiValore(rateo05previsto, rateo05operato); } }

		private string rateo06descrizione;
		public string Rateo06Descrizione
		{
			get { return rateo06descrizione; }
			set { rateo06descrizione = value; OnPropertyChanged("Rateo06Descrizione"); }
		}

		private decimal? rateo06previsto;
		public decimal? Rateo06Previsto
		{
			get { return rateo06previsto; }
			set { rateo06previsto = value; OnPropertyChanged("Rateo06Previsto"); }
		}

		private decimal? rateo06operato;
		public decimal? Rateo06Operato
		{
			get { return rateo06operato; }
			set { rateo06operato = value; OnPropertyChanged("Rateo06Operato"); }
		}
		/// <summary>
		/// Slot 6 remainder; it reads only the rateo06 pair.
		/// </summary>
		public decimal? Rateo06Residuo { get { return FunzioniNumeriche.SottraiValore(rateo06previsto, rateo06operato); } }

		private string rateo07descrizione;
		public string Rateo07Descrizione
		{
			get { return rateo07descrizione; }
			set { rateo07descrizione = value; OnPropertyChanged("Rateo07Descrizione"); }
		}

		private decimal? rateo07previsto;
		public decimal? Rateo07Previsto
		{
			get { return rateo07previsto; }
			set { rateo07previsto = value; OnPropertyChanged("Rateo07Previsto"); }
		}

		private decimal? rateo07operato;
		public decimal? Rateo07Operato
		{
			get { return rateo07operato; }
			set { rateo07operato = value; OnPropertyChanged("Rateo07Operato"); }
		}
		/// <summary>
		/// Slot 7 remainder; no total across slots is kept in this class.
		/// </summary>
		public decimal? Rateo07Residuo { get { return FunzioniNumeriche.SottraiValore(rateo07previsto, rateo07operato); } }

		private string rateo08descrizione;
		public string Rateo08Descrizione
		{
			get { return rateo08descrizione; }
			set { rateo08descrizione = value; OnPropertyChanged("Rateo08Descrizione"); }
		}

		private decimal? rateo08previsto;
		public decimal? Rateo08Previsto
		{
			get { return rateo08previsto; }
			set { rateo08previsto = value; OnPropertyChanged("Rateo08Previsto"); }
		}

		private decimal? rateo08operato;
		public decimal? Rateo08Operato
		{
			get { return rateo08operato; }
			set { rateo08operato = value; OnPropertyChanged("Rateo08Operato"); }
		}
		/// <summary>
		/// Slot 8 remainder; its value follows immediately whenever either rateo08 amount is set.
		/// </summary>
		public decimal? Rateo08Residuo { get { return FunzioniNumeriche.SottraiValore(rateo08previsto, rateo08operato); } }

		private string rateo09descrizione;
		public string Rateo09Descrizione
		{
			get { return rateo09descrizione; }
			set { rateo09descrizione = value; OnPropertyChanged("Rateo09Descrizione"); }
		}

		private decimal? rateo09previsto;
		public decimal? Rateo09Previsto
		{
			get { return rateo09previsto; }
			set { rateo09previsto = value; OnPropertyChanged("Rateo09Previsto"); }
		}

		private decimal? rateo09operato;
		public decimal? Rateo09Operato
		{
			get { return rateo09operato; }
			set { rateo09operato = value; OnPropertyChanged("Rateo09Operato"); }
		}
		/// <summary>
		/// Slot 9 remainder; it behaves like the slots before it.
		/// </summary>
		public decimal? Rateo09Residuo { get { return FunzioniNumeriche.SottraiValore(rateo09previsto, rateo09operato); } }

		/// <summary>
		/// Last slot; ten is the fixed number of Rateo slots, so adding another means writing a new
		/// trio of fields and properties by hand.
		/// </summary>
		private string rateo10descrizione;
		public string Rateo10Descrizione
		{
			get { return rateo10descrizione; }
			set { rateo10descrizione = value; OnPropertyChanged("Rateo10Descrizione"); }
		}

		private decimal? rateo10previsto;
		public decimal? Rateo10Previsto
		{
			get { return rateo10previsto; }
			set { rateo10previsto = value; OnPropertyChanged("Rateo10Previsto"); }
		}

		private decimal? rateo10operato;
		public decimal? Rateo10Operato
		{
			get { return rateo10operato; }
			set { rateo10operato = value; OnPropertyChanged("Rateo10Operato"); }
		}
		/// <summary>
		/// Slot 10 remainder, and the last member of the class; it reads the rateo10 pair in the
		/// same order as every other remainder.
		/// </summary>
		public decimal? Rateo10Residuo { get { return FunzioniNumeriche.SottraiValore(rateo10previsto, rateo10operato); } }
	}
}

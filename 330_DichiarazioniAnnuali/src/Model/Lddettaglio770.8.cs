/*
 * Exposes a block of Lddettaglio770 values as properties that each wrap a private backing field
 * declared elsewhere in the partial class. Every setter assigns its field and then calls
 * OnPropertyChanged with the property's own name, so anything bound through INotifyPropertyChanged
 * learns of the change after the new value is already readable. No setter compares old and new
 * values, checks a range or length, or derives one property from another, so the properties are
 * independent of each other and may be set in any order. The digit and length attributes only
 * annotate the properties; the setters never read them. The class also declares IDataErrorInfo,
 * which lets data-binding code ask for an error text per property name.
 */
using System;
using System.ComponentModel;
using Libreria;

namespace DichiarazioniAnnuali.Model
{
	public partial class Lddettaglio770 : ZENRELORModel, IDataErrorInfo
	{
		/// <summary>
		/// The 7 and 2 passed to these attributes are only attached to the property. The setter
		/// below stores any decimal unchanged, so a value such as 12345678.999, with eight whole
		/// digits and three decimals, is kept by the assignment and notified like any other value.
		/// </summary>
		[CifreIntere(7)]
		[CifreDecimali(2)]
		public decimal? ContribSolidDichiaranteEffTratt
		{ 
			// The getter hands back the field exactly as stored and never substitutes zero for
			// null, so a missing amount and an amount of 0.00 stay distinguishable to callers.
			get { return contribsoliddichiaranteefftratt; } 
			set
			{
				// Because the field is written before the notification, a handler that reads
				// ContribSolidDichiaranteEffTratt while reacting to the event sees the new amount
				// and not the old one.
				contribsoliddichiaranteefftratt = value;
				// The literal must equal the property name letter for letter, since it is a plain
				// string and nothing checks it. Renaming the property without this text leaves
				// bindings to it without updates. Assigning the same value twice raises two
				// notifications, because no equality test comes first.
				OnPropertyChanged("ContribSolidDichiaranteEffTratt");
			}
		}
		[CifreIntere(7)]
		[CifreDecimali(2)]
		public decimal? ContribSolidConiugeImpTratt
		{ 
			get { return contribsolidconiugeimptratt; } 
			set
			{
				contribsolidconiugeimptratt = value;
				OnPropertyChanged("ContribSolidConiugeImpTratt");
			}
		}
		[CifreIntere(7)]
		[CifreDecimali(2)]
		public decimal? ContribSolidConiugeInteressi
		{ 
			get { return contribsolidconiugeinteressi; } 
			set
			{
				contribsolidconiugeinteressi = value;
				OnPropertyChanged("ContribSolidConiugeInteressi");
			}
		}
		[CifreIntere(7)]
		[CifreDecimali(2)]
		public decimal? ContribSolidConiugeeImpRimb
		{ 
			get { return contribsolidconiugeeimprimb; } 
			set
			{
				contribsolidconiugeeimprimb = value;
				OnPropertyChanged("ContribSolidConiugeeImpRimb");
			}
		}
		/// <summary>
		/// The first and second instalment amounts have separate fields and separate notifications.
		/// Setting one never changes, checks or notifies the other, so keeping the two figures
		/// consistent is left to whoever assigns them.
		/// </summary>
		[CifreIntere(7)]
		[CifreDecimali(2)]
		public decimal? PrimaRataCedolareConiugeNonTrattenuto
		{ 
			get { return primaratacedolareconiugenontrattenuto; } 
			set
			{
				primaratacedolareconiugenontrattenuto = value;
				OnPropertyChanged("PrimaRataCedolareConiugeNonTrattenuto");
			}
		}
		[CifreIntere(7)]
		[CifreDecimali(2)]
		public decimal? SecondaRataCedolareConiugeNonTrattenuto
		{ 
			get { return secondaratacedolareconiugenontrattenuto; } 
			set
			{
				secondaratacedolareconiugenontrattenuto = value;
				OnPropertyChanged("SecondaRataCedolareConiugeNonTrattenuto");
			}
		}
		[CifreIntere(7)]
		[CifreDecimali(2)]
		public decimal? CreditoIrpefNonRimborsato
		{ 
			get { return creditoirpefnonrimborsato; } 
			set
			{
				creditoirpefnonrimborsato = value;
				OnPropertyChanged("CreditoIrpefNonRimborsato");
			}
		}
		[CifreIntere(7)]
		[CifreDecimali(2)]
		public decimal? CreditoCedolareNonRimborsato
		{ 
			get { return creditocedolarenonrimborsato; } 
			set
			{
				creditocedolarenonrimborsato = value;
				OnPropertyChanged("CreditoCedolareNonRimborsato");
			}
		}
		/// <summary>
		/// The Uniemens flags 01 to 12 and the MesiCollab flags 01 to 12 are separate nullable
		/// booleans rather than an array, so code that walks them has to name each property. Null
		/// is a third state next to true and false, and no setter turns it into false.
		/// </summary>
		public bool? DatiPrevidenzialiswUniemens01
		{ 
			get { return datiprevidenzialiswuniemens01; } 
			set
			{
				datiprevidenzialiswuniemens01 = value;
				OnPropertyChanged("DatiPrevidenzialiswUniemens01");
			}
		}
		public bool? DatiPrevidenzialiswUniemens02
		{ 
			get { return datiprevidenzialiswuniemens02; } 
			set
			{
				datiprevidenzialiswuniemens02 = value;
				OnPropertyChanged("DatiPrevidenzialiswUniemens02");
			}
		}
		public bool? DatiPrevidenzialiswUniemens03
		{ 
			get { return datiprevidenzialiswuniemens03; } 
			set
			{
				datiprevidenzialiswuniemens03 = value;
				OnPropertyChanged("DatiPrevidenzialiswUniemens03");
			}
		}
		public bool? DatiPrevidenzialiswUniemens04
		{ 
			get { return datiprevidenzialiswuniemens04; } 
			set
			{
				datiprevidenzialiswuniemens04 = value;
				OnPropertyChanged("DatiPrevidenzialiswUniemens04");
			}
		}
		public bool? DatiPrevidenzialiswUniemens05
		{ 
			get { return datiprevidenzialiswuniemens05; } 
			set
			{
				datiprevidenzialiswuniemens05 = value;
				OnPropertyChanged("DatiPrevidenzialiswUniemens05");
			}
		}
		public bool? DatiPrevidenzialiswUniemens06
		{ 
			get { return datiprevidenzialiswuniemens06; } 
			set
			{
				datiprevidenzialiswuniemens06 = value;
				OnPropertyChanged("DatiPrevidenzialiswUniemens06");
			}
		}
		public bool? DatiPrevidenzialiswUniemens07
		{ 
			get { return datiprevidenzialiswuniemens07; } 
			set
			{
				datiprevidenzialiswuniemens07 = value;
				OnPropertyChanged("DatiPrevidenzialiswUniemens07");
			}
		}
		public bool? DatiPrevidenzialiswUniemens08
		{ 
			get { return datiprevidenzialiswuniemens08; } 
			set
			{
				datiprevidenzialiswuniemens08 = value;
				OnPropertyChanged("DatiPrevidenzialiswUniemens08");
			}
		}
		public bool? DatiPrevidenzialiswUniemens09
		{ 
			get { return datiprevidenzialiswuniemens09; } 
			set
			{
				datiprevidenzialiswuniemens09 = value;
				OnPropertyChanged("DatiPrevidenzialiswUniemens09");
			}
		}
		public bool? DatiPrevidenzialiswUniemens10
		{ 
			get { return datiprevidenzialiswuniemens10; } 
			set
			{
				datiprevidenzialiswuniemens10 = value;
				OnPropertyChanged("DatiPrevidenzialiswUniemens10");
			}
		}
		public bool? DatiPrevidenzialiswUniemens11
		{ 
			get { return datiprevidenzialiswuniemens11; } 
			set
			{
				datiprevidenzialiswuniemens11 = value;
				OnPropertyChanged("DatiPrevidenzialiswUniemens11");
			}
		}
		/// <summary>
		/// The MesiCollab series runs from 01 to 12 without a gap. It is declared between
		/// Uniemens11 and Uniemens12, so the Uniemens sequence is split around it.
		/// </summary>
		public bool? DatiPrevidenzialiswMesiCollab01
		{ 
			get { return datiprevidenzialiswmesicollab01; } 
			set
			{
				datiprevidenzialiswmesicollab01 = value;
				OnPropertyChanged("DatiPrevidenzialiswMesiCollab01");
			}
		}
		public bool? DatiPrevidenzialiswMesiCollab02
		{ 
			get { return datiprevidenzialiswmesicollab02; } 
			set
			{
				datiprevidenzialiswmesicollab02 = value;
				OnPropertyChanged("DatiPrevidenzialiswMesiCollab02");
			}
		}
		public bool? DatiPrevidenzialiswMesiCollab03
		{ 
			get { return datiprevidenzialiswmesicollab03; } 
			set
			{
				datiprevidenzialiswmesicollab03 = value;
				OnPropertyChanged("DatiPrevidenzialiswMesiCollab03");
			}
		}
		public bool? DatiPrevidenzialiswMesiCollab04
		{ 
			get { return datiprevidenzialiswmesicollab04; } 
			set
			{
				datiprevidenzialiswmesicollab04 = value;
				OnPropertyChanged("DatiPrevidenzialiswMesiCollab04");
			}
		}
		public bool? DatiPrevidenzialiswMesiCollab05
		{ 
			get { return datiprevidenzialiswmesicollab05; } 
			set
			{
				datiprevidenzialiswmesicollab05 = value;
				OnPropertyChanged("DatiPrevidenzialiswMesiCollab05");
			}
		}
		public bool? DatiPrevidenzialiswMesiCollab06
		{ 
			get { return datiprevidenzialiswmesicollab06; } 
			set
			{
				datiprevidenzialiswmesicollab06 = value;
				OnPropertyChanged("DatiPrevidenzialiswMesiCollab06");
			}
		}
		public bool? DatiPrevidenzialiswMesiCollab07
		{ 
			get { return datiprevidenzialiswmesicollab07; } 
			set
			{
				datiprevidenzialiswmesicollab07 = value;
				OnPropertyChanged("DatiPrevidenzialiswMesiCollab07");
			}
		}
		public bool? DatiPrevidenzialiswMesiCollab08
		{ 
			get { return datiprevidenzialiswmesicollab08; } 
			set
			{
				datiprevidenzialiswmesicollab08 = value;
				OnPropertyChanged("DatiPrevidenzialiswMesiCollab08");
			}
		}
		public bool? DatiPrevidenzialiswMesiCollab09
		{ 
			get { return datiprevidenzialiswmesicollab09; } 
			set
			{
				datiprevidenzialiswmesicollab09 = value;
				OnPropertyChanged("DatiPrevidenzialiswMesiCollab09");
			}
		}
		public bool? DatiPrevidenzialiswMesiCollab10
		{ 
			get { return datiprevidenzialiswmesicollab10; } 
			set
			{
				datiprevidenzialiswmesicollab10 = value;
				OnPropertyChanged("DatiPrevidenzialiswMesiCollab10");
			}
		}
		public bool? DatiPrevidenzialiswMesiCollab11
		{ 
			get { return datiprevidenzialiswmesicollab11; } 
			set
			{
				datiprevidenzialiswmesicollab11 = value;
				OnPropertyChanged("DatiPrevidenzialiswMesiCollab11");
			}
		}
		public bool? DatiPrevidenzialiswMesiCollab12
		{ 
			get { return datiprevidenzialiswmesicollab12; } 
			set
			{
				datiprevidenzialiswmesicollab12 = value;
				OnPropertyChanged("DatiPrevidenzialiswMesiCollab12");
			}
		}
		/// <summary>
		/// Its position after the MesiCollab block changes nothing in how the value is stored or
		/// notified. Code that handles the twelve Uniemens flags has to include this one by name,
		/// because it is not next to Uniemens11.
		/// </summary>
		public bool? DatiPrevidenzialiswUniemens12
		{ 
			get { return datiprevidenzialiswuniemens12; } 
			set
			{
				datiprevidenzialiswuniemens12 = value;
				OnPropertyChanged("DatiPrevidenzialiswUniemens12");
			}
		}
		/// <summary>
		/// This amount and the Altro variant below have their own fields. Setting one never touches
		/// the other or raises a notification for it.
		/// </summary>
		[CifreIntere(7)]
		[CifreDecimali(2)]
		public decimal? IncrementoProdSgravio
		{ 
			get { return incrementoprodsgravio; } 
			set
			{
				incrementoprodsgravio = value;
				OnPropertyChanged("IncrementoProdSgravio");
			}
		}
		[CifreIntere(7)]
		[CifreDecimali(2)]
		public decimal? IncrementoProdSgravioAltro
		{ 
			get { return incrementoprodsgravioaltro; } 
			set
			{
				incrementoprodsgravioaltro = value;
				OnPropertyChanged("IncrementoProdSgravioAltro");
			}
		}
		/// <summary>
		/// The two TFR2001 flags are independent nullable booleans. Both can be true, both false,
		/// or either null at the same time, since neither setter clears the other.
		/// </summary>
		public bool? TFR2001DatoreLavoro
		{ 
			get { return tfr2001datorelavoro; } 
			set
			{
				tfr2001datorelavoro = value;
				OnPropertyChanged("TFR2001DatoreLavoro");
			}
		}
		public bool? TFR2001FondoTesoreria
		{ 
			get { return tfr2001fondotesoreria; } 
			set
			{
				tfr2001fondotesoreria = value;
				OnPropertyChanged("TFR2001FondoTesoreria");
			}
		}
		/// <summary>
		/// The 16 given to LunghezzaMax is only declared here. The setter stores a longer string,
		/// an empty string or null exactly as given and notifies with it.
		/// </summary>
		[LunghezzaMax(16)]
		public string TFR2001CFDatoreLavoro
		{ 
			get { return tfr2001cfdatorelavoro; } 
			set
			{
				tfr2001cfdatorelavoro = value;
				OnPropertyChanged("TFR2001CFDatoreLavoro");
			}
		}
		[CifreIntere(7)]
		[CifreDecimali(2)]
		public decimal? TFRDatiRiepilogativiTassOrdAnniPrec
		{ 
			get { return tfrdatiriepilogativitassordanniprec; } 
			set
			{
				tfrdatiriepilogativitassordanniprec = value;
				OnPropertyChanged("TFRDatiRiepilogativiTassOrdAnniPrec");
			}
		}
		/// <summary>
		/// This total is a stored value with its own field. It is not computed from the six charge
		/// amounts further down, so changing ImportoOnere1 through ImportoOnere6 leaves it as it
		/// was and raises no notification for it.
		/// </summary>
		[CifreIntere(7)]
		[CifreDecimali(2)]
		public decimal? TotaleOneriNoEsclusiPunti1e2
		{ 
			get { return totaleonerinoesclusipunti1e2; } 
			set
			{
				totaleonerinoesclusipunti1e2 = value;
				OnPropertyChanged("TotaleOneriNoEsclusiPunti1e2");
			}
		}
		/// <summary>
		/// The four swMinAcc flags, for the declarant and spouse under the two headings, are stored
		/// separately. Setting one has no effect on the other three or on the related amount
		/// properties.
		/// </summary>
		public bool? SecondaRataAccIrpefDichswMinAcc
		{ 
			get { return secondarataaccirpefdichswminacc; } 
			set
			{
				secondarataaccirpefdichswminacc = value;
				OnPropertyChanged("SecondaRataAccIrpefDichswMinAcc");
			}
		}
		public bool? SecondaRataAccIrpefConiugeswMinAcc
		{ 
			get { return secondarataaccirpefconiugeswminacc; } 
			set
			{
				secondarataaccirpefconiugeswminacc = value;
				OnPropertyChanged("SecondaRataAccIrpefConiugeswMinAcc");
			}
		}
		public bool? SecondaRataCedolareDichswMinAcc
		{ 
			get { return secondaratacedolaredichswminacc; } 
			set
			{
				secondaratacedolaredichswminacc = value;
				OnPropertyChanged("SecondaRataCedolareDichswMinAcc");
			}
		}
		public bool? SecondaRataCedolareConiugeswMinAcc
		{ 
			get { return secondaratacedolareconiugeswminacc; } 
			set
			{
				secondaratacedolareconiugeswminacc = value;
				OnPropertyChanged("SecondaRataCedolareConiugeswMinAcc");
			}
		}
		/// <summary>
		/// Stored as a nullable short with no range check, so null or any value from -32768 to
		/// 32767 is accepted and notified.
		/// </summary>
		public short? TipoRapporto
		{ 
			get { return tiporapporto; } 
			set
			{
				tiporapporto = value;
				OnPropertyChanged("TipoRapporto");
			}
		}
		[CifreIntere(7)]
		[CifreDecimali(2)]
		public decimal? RedditiPensione
		{ 
			get { return redditipensione; } 
			set
			{
				redditipensione = value;
				OnPropertyChanged("RedditiPensione");
			}
		}
		[CifreIntere(7)]
		[CifreDecimali(2)]
		public decimal? RedditiAssimilati
		{ 
			get { return redditiassimilati; } 
			set
			{
				redditiassimilati = value;
				OnPropertyChanged("RedditiAssimilati");
			}
		}
		[CifreIntere(7)]
		[CifreDecimali(2)]
		public decimal? AssegniConiuge
		{ 
			get { return assegniconiuge; } 
			set
			{
				assegniconiuge = value;
				OnPropertyChanged("AssegniConiuge");
			}
		}
		/// <summary>
		/// Start and end dates are set separately and never compared. An end date before the start
		/// date, or an end date with no start, is stored unchanged, and any time-of-day part of the
		/// DateTime is kept as supplied.
		/// </summary>
		public DateTime? DataInizioRapportoLavoro
		{ 
			get { return datainiziorapportolavoro; } 
			set
			{
				datainiziorapportolavoro = value;
				OnPropertyChanged("DataInizioRapportoLavoro");
			}
		}
		public DateTime? DataFineRapportoLavoro
		{ 
			get { return datafinerapportolavoro; } 
			set
			{
				datafinerapportolavoro = value;
				OnPropertyChanged("DataFineRapportoLavoro");
			}
		}
		/// <summary>
		/// The name starts with a lowercase sw, and the notification string uses the same casing. A
		/// listener that matches property names exactly must spell it the same way.
		/// </summary>
		public bool? swInterruzioneRapporto
		{ 
			get { return swinterruzionerapporto; } 
			set
			{
				swinterruzionerapporto = value;
				OnPropertyChanged("swInterruzioneRapporto");
			}
		}
		/// <summary>
		/// The spouse advance amounts from here through CedolareSeccaAccontiSospesiConiuge are
		/// independent fields. None of them is computed from the others or from the declarant
		/// amounts, so a total has to be worked out by the caller.
		/// </summary>
		[CifreIntere(7)]
		[CifreDecimali(2)]
		public decimal? PrimoAccontoIrpefConiuge
		{ 
			get { return primoaccontoirpefconiuge; } 
			set
			{
				primoaccontoirpefconiuge = value;
				OnPropertyChanged("PrimoAccontoIrpefConiuge");
			}
		}
		[CifreIntere(7)]
		[CifreDecimali(2)]
		public decimal? SecondoAccontoIrpefConiuge
		{ 
			get { return secondoaccontoirpefconiuge; } 
			set
			{
				secondoaccontoirpefconiuge = value;
				OnPropertyChanged("SecondoAccontoIrpefConiuge");
			}
		}
		[CifreIntere(7)]
		[CifreDecimali(2)]
		public decimal? CedolareSeccaPrimaRataAccontoConiuge
		{ 
			get { return cedolareseccaprimarataaccontoconiuge; } 
			set
			{
				cedolareseccaprimarataaccontoconiuge = value;
				OnPropertyChanged("CedolareSeccaPrimaRataAccontoConiuge");
			}
		}
		[CifreIntere(7)]
		[CifreDecimali(2)]
		public decimal? CedolareSeccaSecondaRataAccontoConiuge
		{ 
			get { return cedolareseccasecondarataaccontoconiuge; } 
			set
			{
				cedolareseccasecondarataaccontoconiuge = value;
				OnPropertyChanged("CedolareSeccaSecondaRataAccontoConiuge");
			}
		}
		[CifreIntere(7)]
		[CifreDecimali(2)]
		public decimal? AccontoAddizionaleComunaleConiuge
		{ 
			get { return accontoaddizionalecomunaleconiuge; } 
			set
			{
				accontoaddizionalecomunaleconiuge = value;
				OnPropertyChanged("AccontoAddizionaleComunaleConiuge");
			}
		}
		[CifreIntere(7)]
		[CifreDecimali(2)]
		public decimal? AccontiSospesiConiuge
		{ 
			get { return accontisospesiconiuge; } 
			set
			{
				accontisospesiconiuge = value;
				OnPropertyChanged("AccontiSospesiConiuge");
			}
		}
		[CifreIntere(7)]
		[CifreDecimali(2)]
		public decimal? AccontoAddizionaleComunaleSospesoConiuge
		{ 
			get { return accontoaddizionalecomunalesospesoconiuge; } 
			set
			{
				accontoaddizionalecomunalesospesoconiuge = value;
				OnPropertyChanged("AccontoAddizionaleComunaleSospesoConiuge");
			}
		}
		[CifreIntere(7)]
		[CifreDecimali(2)]
		public decimal? CedolareSeccaAccontiSospesiConiuge
		{ 
			get { return cedolareseccaaccontisospesiconiuge; } 
			set
			{
				cedolareseccaaccontisospesiconiuge = value;
				OnPropertyChanged("CedolareSeccaAccontiSospesiConiuge");
			}
		}
		/// <summary>
		/// Charges are stored as six code and amount pairs numbered 1 to 6. A code and bridator amount
		/// can each be null on their own, so a pair may be half filled. The same code may also
		/// appear in more than one slot.
		/// </summary>
		public short? CodiceOnere1
		{ 
			get { return codiceonere1; } 
			set
			{
				codiceonere1 = value;
				OnPropertyChanged("CodiceOnere1");
			}
		}
		/// <summary>
		/// ImportoOnere1 is linked to CodiceOnere1 only by the number in its name. Setting it does
		/// not notify CodiceOnere1, so a listener tracking the pair must watch both names. For
		/// example, CodiceOnere1 = 5 with ImportoOnere1 left null is stored without complaint.
		/// </summary>
		[CifreIntere(7)]
		[CifreDecimali(2)]
		public decimal? ImportoOnere1
		{ 
			get { return importoonere1; } 
			set
			{
				importoonere1 = value;
				OnPropertyChanged("ImportoOnere1");
			}
		}
		public short? CodiceOnere2
		{ 
			get { return codiceonere2; } 
			set
			{
				codiceonere2 = value;
				OnPropertyChanged("CodiceOnere2");
			}
		}
		[CifreIntere(7)]
		[CifreDecimali(2)]
		public decimal? ImportoOnere2
		{ 
			get { return importoonere2; } 
			set
			{
				importoonere2 = value;
				OnPropertyChanged("ImportoOnere2");
			}
		}
		public short? CodiceOnere3
		{ 
			get { return codiceonere3; } 
			set
			{
				codiceonere3 = value;
				OnPropertyChanged("CodiceOnere3");
			}
		}
		[CifreIntere(7)]
		[CifreDecimali(2)]
		public decimal? ImportoOnere3
		{ 
			get { return importoonere3; } 
			set
			{
				importoonere3 = value;
				OnPropertyChanged("ImportoOnere3");
			}
		}
		public short? CodiceOnere4
		{ 
			get { return codiceonere4; } 
			set
			{
				codiceonere4 = value;
				OnPropertyChanged("CodiceOnere4");
			}
		}
		[CifreIntere(7)]
		[CifreDecimali(2)]
		public decimal? ImportoOnere4
		{ 
			get { return importoonere4; } 
			set
			{
				importoonere4 = value;
				OnPropertyChanged("ImportoOnere4");
			}
		}
		public short? CodiceOnere5
		{ 
			get { return codiceonere5; } 
			set
			{
				codiceonere5 = value;
				OnPropertyChanged("CodiceOnere5");
			}
		}
		[CifreIntere(7)]
		[CifreDecimali(2)]
		public decimal? ImportoOnere5
		{ 
			get { return importoonere5; } 
			set
			{
				importoonere5 = value;
				OnPropertyChanged("ImportoOnere5");
			}
		}
		/// <summary>
		/// The sixth pair is the last slot. There is no seventh code or amount, so a seventh charge
		/// has nowhere to go in this class.
		/// </summary>
		public short? CodiceOnere6
		{ 
			get { return codiceonere6; } 
			set
			{
				codiceonere6 = value;
				OnPropertyChanged("CodiceOnere6");
			}
		}
		[CifreIntere(7)]
		[CifreDecimali(2)]
		public decimal? ImportoOnere6
		{ 
			get { return importoonere6; } 
			set
			{
				importoonere6 = value;
				OnPropertyChanged("ImportoOnere6");
			}
		}
		/// <summary>
		/// The 3 passed to LunghezzaMax is not checked by the setter. A value of any length, or
		/// null, is stored and notified as given.
		/// </summary>
		[LunghezzaMax(3)]
		public string CodiceEstero
		{ 
			get { return codiceestero; } 
			set
			{
				codiceestero = value;
				OnPropertyChanged("CodiceEstero");
			}
		}
		/// <summary>
		/// CodiceBonus and the three bonus amounts after it are stored independently. The setter
		/// does not check that a code is present when an amount is set, or the other way round.
		/// </summary>
		public short? CodiceBonus
		{ 
			get { return codicebonus; } 
			set
			{
				codicebonus = value;
				OnPropertyChanged("CodiceBonus");
			}
		}
		/// <summary>
		/// The bonus amounts declare 5 whole digits instead of the 7 used by most amounts here.
		/// Like the others, the setters never read it, so 123456.00 is stored as given.
		/// </summary>
		[CifreIntere(5)]
		[CifreDecimali(2)]
		public decimal? BonusErogato
		{ 
			get { return bonuserogato; } 
			set
			{
				bonuserogato = value;
				OnPropertyChanged("BonusErogato");
			}
		}
		[CifreIntere(5)]
		[CifreDecimali(2)]
		public decimal? BonusNonErogato
		{ 
			get { return bonusnonerogato; } 
			set
			{
				bonusnonerogato = value;
				OnPropertyChanged("BonusNonErogato");
			}
		}
		[CifreIntere(5)]
		[CifreDecimali(2)]
		public decimal? BonusRecuperato
		{ 
			get { return bonusrecuperato; } 
			set
			{
				bonusrecuperato = value;
				OnPropertyChanged("BonusRecuperato");
			}
		}
		/// <summary>
		/// PrevidenzaComplementare and DataIscrizioneFondo are separate values. A date can be set
		/// while the code is null, and changing the code leaves the date in place.
		/// </summary>
		public short? PrevidenzaComplementare
		{ 
			get { return previdenzacomplementare; } 
			set
			{
				previdenzacomplementare = value;
				OnPropertyChanged("PrevidenzaComplementare");
			}
		}
		public DateTime? DataIscrizioneFondo
		{ 
			get { return dataiscrizionefondo; } 
			set
			{
				dataiscrizionefondo = value;
				OnPropertyChanged("DataIscrizioneFondo");
			}
		}
		/// <summary>
		/// Each deducted and not-deducted pair here, and the contribution pair that follows, are
		/// stored as separate amounts. Nothing adds them up or checks one against the other when
		/// either is set.
		/// </summary>
		[CifreIntere(7)]
		[CifreDecimali(2)]
		public decimal? PrevCompFamiliariACaricoDedotti
		{ 
			get { return prevcompfamiliariacaricodedotti; } 
			set
			{
				prevcompfamiliariacaricodedotti = value;
				OnPropertyChanged("PrevCompFamiliariACaricoDedotti");
			}
		}
		[CifreIntere(7)]
		[CifreDecimali(2)]
		public decimal? PrevCompFamiliariACaricoNonDedotti
		{ 
			get { return prevcompfamiliariacariconondedotti; } 
			set
			{
				prevcompfamiliariacariconondedotti = value;
				OnPropertyChanged("PrevCompFamiliariACaricoNonDedotti");
			}
		}
		[CifreIntere(7)]
		[CifreDecimali(2)]
		public decimal? ContributiEntiAssistenzialiDedotti
		{ 
			get { return contributientiassistenzialidedotti; } 
			set
			{
				contributientiassistenzialidedotti = value;
				OnPropertyChanged("ContributiEntiAssistenzialiDedotti");
			}
		}
		[CifreIntere(7)]
		[CifreDecimali(2)]
		public decimal? ContributiEntiAssistenzialiNonDedotti
		{ 
			get { return contributientiassistenzialinondedotti; } 
			set
			{
				contributientiassistenzialinondedotti = value;
				OnPropertyChanged("ContributiEntiAssistenzialiNonDedotti");
			}
		}
		/// <summary>
		/// The three ContrTrattPens amounts have separate fields. Assigning one never recalculates
		/// or notifies the other two.
		/// </summary>
		[CifreIntere(7)]
		[CifreDecimali(2)]
		public decimal? ContrTrattPensRedditoNetto
		{ 
			get { return contrtrattpensredditonetto; } 
			set
			{
				contrtrattpensredditonetto = value;
				OnPropertyChanged("ContrTrattPensRedditoNetto");
			}
		}
		[CifreIntere(7)]
		[CifreDecimali(2)]
		public decimal? ContrTrattPensTrattenuto
		{ 
			get { return contrtrattpenstrattenuto; } 
			set
			{
				contrtrattpenstrattenuto = value;
				OnPropertyChanged("ContrTrattPensTrattenuto");
			}
		}
		[CifreIntere(7)]
		[CifreDecimali(2)]
		public decimal? ContrTrattPensFrontalieri
		{ 
			get { return contrtrattpensfrontalieri; } 
			set
			{
				contrtrattpensfrontalieri = value;
				OnPropertyChanged("ContrTrattPensFrontalieri");
			}
		}
		/// <summary>
		/// The LSU amounts come in two sets of six: this one and the Altro set that starts at
		/// LSUQuotaEsenteAltro. Each matching pair, such as LSUIrpefSospesa and
		/// LSUIrpefSospesaAltro, has its own field and notification, and no setter copies or adds
		/// one set into the other.
		/// </summary>
		[CifreIntere(7)]
		[CifreDecimali(2)]
		public decimal? LSUQuotaEsente
		{ 
			get { return lsuquotaesente; } 
			set
			{
				lsuquotaesente = value;
				OnPropertyChanged("LSUQuotaEsente");
			}
		}
		[CifreIntere(7)]
		[CifreDecimali(2)]
		public decimal? LSUQuotaImponibile
		{ 
			get { return lsuquotaimponibile; } 
			set
			{
				lsuquotaimponibile = value;
				OnPropertyChanged("LSUQuotaImponibile");
			}
		}
		[CifreIntere(7)]
		[CifreDecimali(2)]
		public decimal? LSURitenuteIrpef
		{ 
			get { return lsuritenuteirpef; } 
			set
			{
				lsuritenuteirpef = value;
				OnPropertyChanged("LSURitenuteIrpef");
			}
		}
		[CifreIntere(7)]
		[CifreDecimali(2)]
		public decimal? LSUAddizionaleRegionale
		{ 
			get { return lsuaddizionaleregionale; } 
			set
			{
				lsuaddizionaleregionale = value;
				OnPropertyChanged("LSUAddizionaleRegionale");
			}
		}
		[CifreIntere(7)]
		[CifreDecimali(2)]
		public decimal? LSUIrpefSospesa
		{ 
			get { return lsuirpefsospesa; } 
			set
			{
				lsuirpefsospesa = value;
				OnPropertyChanged("LSUIrpefSospesa");
			}
		}
		[CifreIntere(7)]
		[CifreDecimali(2)]
		public decimal? LSUAddizionaleRegionaleSospesa
		{ 
			get { return lsuaddizionaleregionalesospesa; } 
			set
			{
				lsuaddizionaleregionalesospesa = value;
				OnPropertyChanged("LSUAddizionaleRegionaleSospesa");
			}
		}
		/// <summary>
		/// RedditoCompresoPunto3 to 5 are three stored amounts with no shared total. Setting one
		/// raises only its own change notification.
		/// </summary>
		[CifreIntere(7)]
		[CifreDecimali(2)]
		public decimal? RedditoCompresoPunto3
		{ 
			get { return redditocompresopunto3; } 
			set
			{
				redditocompresopunto3 = value;
				OnPropertyChanged("RedditoCompresoPunto3");
			}
		}
		[CifreIntere(7)]
		[CifreDecimali(2)]
		public decimal? RedditoCompresoPunto4
		{ 
			get { return redditocompresopunto4; } 
			set
			{
				redditocompresopunto4 = value;
				OnPropertyChanged("RedditoCompresoPunto4");
			}
		}
		[CifreIntere(7)]
		[CifreDecimali(2)]
		public decimal? RedditoCompresoPunto5
		{ 
			get { return redditocompresopunto5; } 
			set
			{
				redditocompresopunto5 = value;
				OnPropertyChanged("RedditoCompresoPunto5");
			}
		}
		[CifreIntere(7)]
		[CifreDecimali(2)]
		public decimal? LSUQuotaEsenteAltro
		{ 
			get { return lsuquotaesentealtro; } 
			set
			{
				lsuquotaesentealtro = value;
				OnPropertyChanged("LSUQuotaEsenteAltro");
			}
		}
		[CifreIntere(7)]
		[CifreDecimali(2)]
		public decimal? LSUQuotaImponibileAltro
		{ 
			get { return lsuquotaimponibilealtro; } 
			set
			{
				lsuquotaimponibilealtro = value;
				OnPropertyChanged("LSUQuotaImponibileAltro");
			}
		}
		[CifreIntere(7)]
		[CifreDecimali(2)]
		public decimal? LSURitenuteIrpefAltro
		{ 
			get { return lsuritenuteirpefaltro; } 
			set
			{
				lsuritenuteirpefaltro = value;
				OnPropertyChanged("LSURitenuteIrpefAltro");
			}
		}
		[CifreIntere(7)]
		[CifreDecimali(2)]
		public decimal? LSUAddizionaleRegionaleAltro
		{ 
			get { return lsuaddizionaleregionalealtro; } 
			set
			{
				lsuaddizionaleregionalealtro = value;
				OnPropertyChanged("LSUAddizionaleRegionaleAltro");
			}
		}
		[CifreIntere(7)]
		[CifreDecimali(2)]
		public decimal? LSUIrpefSospesaAltro
		{ 
			get { return lsuirpefsospesaaltro; } 
			set
			{
				lsuirpefsospesaaltro = value;
				OnPropertyChanged("LSUIrpefSospesaAltro");
			}
		}
		[CifreIntere(7)]
		[CifreDecimali(2)]
		public decimal? LSUAddizionaleRegionaleSospesaAltro
		{ 
			get { return lsuaddizionaleregionalesospesaaltro; } 
			set
			{
				lsuaddizionaleregionalesospesaaltro = value;
				OnPropertyChanged("LSUAddizionaleRegionaleSospesaAltro");
			}
		}
		/// <summary>
		/// These two flags are independent nullable booleans. Setting one leaves the other, and its
		/// notification, untouched, so both may be true together.
		/// </summary>
		public bool? FamiliariAltroswFiglio4
		{ 
			get { return familiarialtroswfiglio4; } 
			set
			{
				familiarialtroswfiglio4 = value;
				OnPropertyChanged("FamiliariAltroswFiglio4");
			}
		}
		public bool? FamiliariAltroswAltroFamiliare4
		{ 
			get { return familiarialtroswaltrofamiliare4; } 
			set
			{
				familiarialtroswaltrofamiliare4 = value;
				OnPropertyChanged("FamiliariAltroswAltroFamiliare4");
			}
		}
	}
}

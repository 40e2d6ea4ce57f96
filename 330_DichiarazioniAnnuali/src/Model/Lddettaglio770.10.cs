/*
 * Exposes the columns of one detail row as nullable properties. Each property keeps its value in a
 * lower-case backing field, and its setter raises a change notification. Every setter follows the
 * same two steps: store the incoming value, then call OnPropertyChanged with the property's own
 * name, so bound views and validation see the new value. No property reads or writes any other, so
 * the groups (premiums, reimbursements, substitute tax, social-security data, monthly flags,
 * returned sums) stay independent of one another. Setters do no range, length, rounding or
 * trimming checks, and they notify even when the new value equals the old one.
 */
using GestioneAnagrafica.UserSecurity;
using Libreria;
using Microsoft.EntityFrameworkCore;
using System;
using System.ComponentModel;
using System.Windows;
using ControlliTelematici;
using GestioneAnagrafica;

namespace DichiarazioniAnnuali.Model
{
	/// <summary>
	/// Estensione del modello Lddettaglio770 per la gestione della tabella dei parametri LDDETTAGLIO770 nella banca dati ZENRELOR
	/// </summary>
	public partial class Lddettaglio770 : ZENRELORModel, IDataErrorInfo
	{
		/// <summary>
		/// Boolean? holds three states, with null meaning the column has no value. This differs
		/// from false, so code that tests the flag must handle null explicitly, for example with ==
		/// true.
		/// </summary>
		public Boolean? AssistenzaFiscaleVedereIstruzioni
		{
			get
			{
				return assistenzafiscalevedereistruzioni;
			}
			set
			{
				assistenzafiscalevedereistruzioni = value;
				// The notification comes after the assignment, so a handler that reads the
				// property inside the event gets the new value. nameof keeps the notified name in
				// step with the property if it is renamed, where a string literal would silently
				// drift. Assigning the same value twice raises the event twice, because nothing
				// compares old and new.
				OnPropertyChanged(nameof(AssistenzaFiscaleVedereIstruzioni));
			}
		}

		/// <summary>
		/// Decimal? keeps the amount exact, with no binary rounding. A value such as 0.1 is stored
		/// as given, and null stays distinct from zero.
		/// </summary>
		public Decimal? RitenuteBonusStockOption
		{
			get
			{
				return ritenutebonusstockoption;
			}
			set
			{
				ritenutebonusstockoption = value;
				OnPropertyChanged(nameof(RitenuteBonusStockOption));
			}
		}

		/// <summary>
		/// First block of premium fields: a code, the subject amount, the benefit amount, the
		/// ordinary-taxation amount and a fiscal code. Sibling blocks with the suffixes Altro and 2
		/// repeat the same shape with their own backing fields.
		/// </summary>
		public Int16? PremiCodice
		{
			get
			{
				return premicodice;
			}
			set
			{
				premicodice = value;
				OnPropertyChanged(nameof(PremiCodice));
			}
		}

		public Decimal? PremiAssoggettati
		{
			get
			{
				return premiassoggettati;
			}
			set
			{
				premiassoggettati = value;
				OnPropertyChanged(nameof(PremiAssoggettati));
			}
		}

		public Decimal? PremiBenefit
		{
			get
			{
				return premibenefit;
			}
			set
			{
				premibenefit = value;
				OnPropertyChanged(nameof(PremiBenefit));
			}
		}

		public Decimal? PremiTassazioneOrdinaria
		{
			get
			{
				return premitassazioneordinaria;
			}
			set
			{
				premitassazioneordinaria = value;
				OnPropertyChanged(nameof(PremiTassazioneOrdinaria));
			}
		}

		/// <summary>
		/// String setters store the reference unchanged. Null, an empty string and a string with
		/// surrounding spaces are each kept as they arrive, with no trimming or upper-casing, so
		/// any comparison done elsewhere sees exactly what was assigned.
		/// </summary>
		public String PremiCodiceFiscale
		{
			get
			{
				return premicodicefiscale;
			}
			set
			{
				premicodicefiscale = value;
				OnPropertyChanged(nameof(PremiCodiceFiscale));
			}
		}

		/// <summary>
		/// The Altro variants mirror the fields above one for one. Writing PremiCodice does not
		/// update PremiCodiceAltro or the reverse, so code that fills both must set each one.
		/// </summary>
		public Int16? PremiCodiceAltro
		{
			get
			{
				return premicodicealtro;
			}
			set
			{
				premicodicealtro = value;
				OnPropertyChanged(nameof(PremiCodiceAltro));
			}
		}

		public Decimal? PremiAssoggettatiAltro
		{
			get
			{
				return premiassoggettatialtro;
			}
			set
			{
				premiassoggettatialtro = value;
				OnPropertyChanged(nameof(PremiAssoggettatiAltro));
			}
		}

		public Decimal? PremiBenefitAltro
		{
			get
			{
				return premibenefitaltro;
			}
			set
			{
				premibenefitaltro = value;
				OnPropertyChanged(nameof(PremiBenefitAltro));
			}
		}

		public Decimal? PremiTassazioneOrdinariaAltro
		{
			get
			{
				return premitassazioneordinariaaltro;
			}
			set
			{
				premitassazioneordinariaaltro = value;
				OnPropertyChanged(nameof(PremiTassazioneOrdinariaAltro));
			}
		}

		/// <summary>
		/// The year is an Int32? with no range check in the setter. Any integer, including 0 or a
		/// negative value, is stored and notified as given.
		/// </summary>
		public Int32? RimborsiBeniAnno
		{
			get
			{
				return rimborsibenianno;
			}
			set
			{
				rimborsibenianno = value;
				OnPropertyChanged(nameof(RimborsiBeniAnno));
			}
		}

		/// <summary>
		/// The deductible and non-deductible codes are separate Int16? fields. Both may be set or
		/// both null at once, because neither setter clears the other.
		/// </summary>
		public Int16? RimborsiBeniCodiceDetraibile
		{
			get
			{
				return rimborsibenicodicedetraibile;
			}
			set
			{
				rimborsibenicodicedetraibile = value;
				OnPropertyChanged(nameof(RimborsiBeniCodiceDetraibile));
			}
		}

		public Int16? RimborsiBeniCodiceDeducibile
		{
			get
			{
				return rimborsibenicodicededucibile;
			}
			set
			{
				rimborsibenicodicededucibile = value;
				OnPropertyChanged(nameof(RimborsiBeniCodiceDeducibile));
			}
		}

		public Decimal? RimborsiBeniImporto
		{
			get
			{
				return rimborsibeniimporto;
			}
			set
			{
				rimborsibeniimporto = value;
				OnPropertyChanged(nameof(RimborsiBeniImporto));
			}
		}

		public String RimborsiBeniCodiceFiscale
		{
			get
			{
				return rimborsibenicodicefiscale;
			}
			set
			{
				rimborsibenicodicefiscale = value;
				OnPropertyChanged(nameof(RimborsiBeniCodiceFiscale));
			}
		}

		/// <summary>
		/// Spelled with a lower-case sw between two capitalised words. Bindings and nameof must use
		/// this exact spelling, since notifications are raised under the property name as written.
		/// </summary>
		public Boolean? RimborsiBeniswDipendente
		{
			get
			{
				return rimborsibeniswdipendente;
			}
			set
			{
				rimborsibeniswdipendente = value;
				OnPropertyChanged(nameof(RimborsiBeniswDipendente));
			}
		}

		/// <summary>
		/// Advance and balance amounts are stored separately. No total is derived here, so a sum
		/// must be computed by the caller, and it must account for either part being null.
		/// </summary>
		public Decimal? ImpostaSostitutivaAcconto
		{
			get
			{
				return impostasostitutivaacconto;
			}
			set
			{
				impostasostitutivaacconto = value;
				OnPropertyChanged(nameof(ImpostaSostitutivaAcconto));
			}
		}

		public Decimal? ImpostaSostitutivaSaldo
		{
			get
			{
				return impostasostitutivasaldo;
			}
			set
			{
				impostasostitutivasaldo = value;
				OnPropertyChanged(nameof(ImpostaSostitutivaSaldo));
			}
		}

		/// <summary>
		/// Social-security block: a type text and a fiscal code, followed by the INPDAP fields
		/// below. These are plain strings with no format checks in the setter.
		/// </summary>
		public String DatiPrevidenzialiTipoParasubordinato
		{
			get
			{
				return datiprevidenzialitipoparasubordinato;
			}
			set
			{
				datiprevidenzialitipoparasubordinato = value;
				OnPropertyChanged(nameof(DatiPrevidenzialiTipoParasubordinato));
			}
		}

		public String DatiPrevidenzialiCodiceFiscalePPAA
		{
			get
			{
				return datiprevidenzialicodicefiscaleppaa;
			}
			set
			{
				datiprevidenzialicodicefiscaleppaa = value;
				OnPropertyChanged(nameof(DatiPrevidenzialiCodiceFiscalePPAA));
			}
		}

		/// <summary>
		/// Starts the INPDAP group. It holds an Int16? code and a set of Decimal? withheld and
		/// taxable amounts. Each amount is independent: setting INPDAPImponibileENAM does not
		/// recompute INPDAPContributiENAM or its withheld counterpart.
		/// </summary>
		public Int16? INPDAPCassaENAM
		{
			get
			{
				return inpdapcassaenam;
			}
			set
			{
				inpdapcassaenam = value;
				OnPropertyChanged(nameof(INPDAPCassaENAM));
			}
		}

		public Decimal? INPDAPContributiPensionisticiTrattenuti
		{
			get
			{
				return inpdapcontributipensionisticitrattenuti;
			}
			set
			{
				inpdapcontributipensionisticitrattenuti = value;
				OnPropertyChanged(nameof(INPDAPContributiPensionisticiTrattenuti));
			}
		}

		public Decimal? INPDAPContributiTFSTrattenuti
		{
			get
			{
				return inpdapcontributitfstrattenuti;
			}
			set
			{
				inpdapcontributitfstrattenuti = value;
				OnPropertyChanged(nameof(INPDAPContributiTFSTrattenuti));
			}
		}

		public Decimal? INPDAPContributiCassaCreditoTrattenuti
		{
			get
			{
				return inpdapcontributicassacreditotrattenuti;
			}
			set
			{
				inpdapcontributicassacreditotrattenuti = value;
				OnPropertyChanged(nameof(INPDAPContributiCassaCreditoTrattenuti));
			}
		}

		public Decimal? INPDAPContributiENPDEPTrattenuti
		{
			get
			{
				return inpdapcontributienpdeptrattenuti;
			}
			set
			{
				inpdapcontributienpdeptrattenuti = value;
				OnPropertyChanged(nameof(INPDAPContributiENPDEPTrattenuti));
			}
		}

		public Decimal? INPDAPImponibileENAM
		{
			get
			{
				return inpdapimponibileenam;
			}
			set
			{
				inpdapimponibileenam = value;
				OnPropertyChanged(nameof(INPDAPImponibileENAM));
			}
		}

		public Decimal? INPDAPContributiENAM
		{
			get
			{
				return inpdapcontributienam;
			}
			set
			{
				inpdapcontributienam = value;
				OnPropertyChanged(nameof(INPDAPContributiENAM));
			}
		}

		public Decimal? INPDAPContributiENAMTrattenuti
		{
			get
			{
				return inpdapcontributienamtrattenuti;
			}
			set
			{
				inpdapcontributienamtrattenuti = value;
				OnPropertyChanged(nameof(INPDAPContributiENAMTrattenuti));
			}
		}

		public String INPDAPCodiceFiscaleSoggetto
		{
			get
			{
				return inpdapcodicefiscalesoggetto;
			}
			set
			{
				inpdapcodicefiscalesoggetto = value;
				OnPropertyChanged(nameof(INPDAPCodiceFiscaleSoggetto));
			}
		}

		/// <summary>
		/// First of twelve Boolean? flags with suffixes 01 to 12. Each has its own backing field
		/// and its own notification. Setting flag 03 fires only INPDAPPeriodoDenuncia03, so a view
		/// showing all twelve refreshes one box at a time.
		/// </summary>
		public Boolean? INPDAPPeriodoDenuncia01
		{
			get
			{
				return inpdapperiododenuncia01;
			}
			set
			{
				inpdapperiododenuncia01 = value;
				OnPropertyChanged(nameof(INPDAPPeriodoDenuncia01));
			}
		}

		public Boolean? INPDAPPeriodoDenuncia02
		{
			get
			{
				return inpdapperiododenuncia02;
			}
			set
			{
				inpdapperiododenuncia02 = value;
				OnPropertyChanged(nameof(INPDAPPeriodoDenuncia02));
			}
		}

		public Boolean? INPDAPPeriodoDenuncia03
		{
			get
			{
				return inpdapperiododenuncia03;
			}
			set
			{
				inpdapperiododenuncia03 = value;
				OnPropertyChanged(nameof(INPDAPPeriodoDenuncia03));
			}
		}

		public Boolean? INPDAPPeriodoDenuncia04
		{
			get
			{
				return inpdapperiododenuncia04;
			}
			set
			{
				inpdapperiododenuncia04 = value;
				OnPropertyChanged(nameof(INPDAPPeriodoDenuncia04));
			}
		}

		public Boolean? INPDAPPeriodoDenuncia05
		{
			get
			{
				return inpdapperiododenuncia05;
			}
			set
			{
				inpdapperiododenuncia05 = value;
				OnPropertyChanged(nameof(INPDAPPeriodoDenuncia05));
			}
		}

		public Boolean? INPDAPPeriodoDenuncia06
		{
			get
			{
				return inpdapperiododenuncia06;
			}
			set
			{
				inpdapperiododenuncia06 = value;
				OnPropertyChanged(nameof(INPDAPPeriodoDenuncia06));
			}
		}

		public Boolean? INPDAPPeriodoDenuncia07
		{
			get
			{
				return inpdapperiododenuncia07;
			}
			set
			{
				inpdapperiododenuncia07 = value;
				OnPropertyChanged(nameof(INPDAPPeriodoDenuncia07));
			}
		}

		public Boolean? INPDAPPeriodoDenuncia08
		{
			get
			{
				return inpdapperiododenuncia08;
			}
			set
			{
				inpdapperiododenuncia08 = value;
				OnPropertyChanged(nameof(INPDAPPeriodoDenuncia08));
			}
		}

		public Boolean? INPDAPPeriodoDenuncia09
		{
			get
			{
				return inpdapperiododenuncia09;
			}
			set
			{
				inpdapperiododenuncia09 = value;
				OnPropertyChanged(nameof(INPDAPPeriodoDenuncia09));
			}
		}

		public Boolean? INPDAPPeriodoDenuncia10
		{
			get
			{
				return inpdapperiododenuncia10;
			}
			set
			{
				inpdapperiododenuncia10 = value;
				OnPropertyChanged(nameof(INPDAPPeriodoDenuncia10));
			}
		}

		public Boolean? INPDAPPeriodoDenuncia11
		{
			get
			{
				return inpdapperiododenuncia11;
			}
			set
			{
				inpdapperiododenuncia11 = value;
				OnPropertyChanged(nameof(INPDAPPeriodoDenuncia11));
			}
		}

		/// <summary>
		/// Last of the twelve flags. Nothing here counts or combines them, so code needing the
		/// number of flagged months must read all twelve and treat null as not flagged.
		/// </summary>
		public Boolean? INPDAPPeriodoDenuncia12
		{
			get
			{
				return inpdapperiododenuncia12;
			}
			set
			{
				inpdapperiododenuncia12 = value;
				OnPropertyChanged(nameof(INPDAPPeriodoDenuncia12));
			}
		}

		/// <summary>
		/// Adjustment data: a fiscal code plus a taxable amount. These are stored independently of
		/// the monthly flags above.
		/// </summary>
		public String INPDAPCodiceFiscaleConguaglio
		{
			get
			{
				return inpdapcodicefiscaleconguaglio;
			}
			set
			{
				inpdapcodicefiscaleconguaglio = value;
				OnPropertyChanged(nameof(INPDAPCodiceFiscaleConguaglio));
			}
		}

		public Decimal? INPDAPImponibileConguaglio
		{
			get
			{
				return inpdapimponibileconguaglio;
			}
			set
			{
				inpdapimponibileconguaglio = value;
				OnPropertyChanged(nameof(INPDAPImponibileConguaglio));
			}
		}

		public Decimal? ImpostaSostitutivaSospesa
		{
			get
			{
				return impostasostitutivasospesa;
			}
			set
			{
				impostasostitutivasospesa = value;
				OnPropertyChanged(nameof(ImpostaSostitutivaSospesa));
			}
		}

		/// <summary>
		/// The property name begins with lower-case sw, and the type is Boolean?. Integrativo730
		/// further down is an Int16?. The two are separate columns and fields, and neither setter
		/// touches the other.
		/// </summary>
		public Boolean? sw730Integrativo
		{
			get
			{
				return sw730integrativo;
			}
			set
			{
				sw730integrativo = value;
				OnPropertyChanged(nameof(sw730Integrativo));
			}
		}

		/// <summary>
		/// The numbered-2 premium block repeats the code, subject and benefit fields. It adds its
		/// own substitute-tax and suspended-tax amounts, all stored without cross-checks against
		/// the first block.
		/// </summary>
		public Int16? PremiCodice2
		{
			get
			{
				return premicodice2;
			}
			set
			{
				premicodice2 = value;
				OnPropertyChanged(nameof(PremiCodice2));
			}
		}

		public Decimal? PremiAssoggettati2
		{
			get
			{
				return premiassoggettati2;
			}
			set
			{
				premiassoggettati2 = value;
				OnPropertyChanged(nameof(PremiAssoggettati2));
			}
		}

		public Decimal? PremiBenefit2
		{
			get
			{
				return premibenefit2;
			}
			set
			{
				premibenefit2 = value;
				OnPropertyChanged(nameof(PremiBenefit2));
			}
		}

		public Decimal? ImpostaSostitutiva2
		{
			get
			{
				return impostasostitutiva2;
			}
			set
			{
				impostasostitutiva2 = value;
				OnPropertyChanged(nameof(ImpostaSostitutiva2));
			}
		}

		public Decimal? ImpostaSostitutivaSospesa2
		{
			get
			{
				return impostasostitutivasospesa2;
			}
			set
			{
				impostasostitutivasospesa2 = value;
				OnPropertyChanged(nameof(ImpostaSostitutivaSospesa2));
			}
		}

		public Decimal? PremiTassazioneOrdinaria2
		{
			get
			{
				return premitassazioneordinaria2;
			}
			set
			{
				premitassazioneordinaria2 = value;
				OnPropertyChanged(nameof(PremiTassazioneOrdinaria2));
			}
		}

		/// <summary>
		/// This pair holds amounts moved between substitute and ordinary taxation for the Altro
		/// block. They are stored as given, with no check that only one of the two is filled.
		/// </summary>
		public Decimal? DaSostitutivaAOrdinariaAltro
		{
			get
			{
				return dasostitutivaaordinariaaltro;
			}
			set
			{
				dasostitutivaaordinariaaltro = value;
				OnPropertyChanged(nameof(DaSostitutivaAOrdinariaAltro));
			}
		}

		public Decimal? DaOrdinariaASostitutivaAltro
		{
			get
			{
				return daordinariaasostitutivaaltro;
			}
			set
			{
				daordinariaasostitutivaaltro = value;
				OnPropertyChanged(nameof(DaOrdinariaASostitutivaAltro));
			}
		}

		/// <summary>
		/// Typed Int16? rather than Boolean?, so it can hold values other than yes or no. The
		/// setter accepts any short value, from -32768 to 32767, without restriction.
		/// </summary>
		public Int16? sw730Rettificativo
		{
			get
			{
				return sw730rettificativo;
			}
			set
			{
				sw730rettificativo = value;
				OnPropertyChanged(nameof(sw730Rettificativo));
			}
		}

		public Decimal? AssistenzaFiscaleSospesaImpSost
		{
			get
			{
				return assistenzafiscalesospesaimpsost;
			}
			set
			{
				assistenzafiscalesospesaimpsost = value;
				OnPropertyChanged(nameof(AssistenzaFiscaleSospesaImpSost));
			}
		}

		/// <summary>
		/// Two orphan-pension amounts are kept side by side, and neither is derived from the other.
		/// </summary>
		public Decimal? CampionePensioneOrfani
		{
			get
			{
				return campionepensioneorfani;
			}
			set
			{
				campionepensioneorfani = value;
				OnPropertyChanged(nameof(CampionePensioneOrfani));
			}
		}

		public Decimal? PensioneOrfani
		{
			get
			{
				return pensioneorfani;
			}
			set
			{
				pensioneorfani = value;
				OnPropertyChanged(nameof(PensioneOrfani));
			}
		}

		/// <summary>
		/// Benefit breakdowns exist for the first block, the numbered-2 block and, further down,
		/// the Altro block. Each sibling pair must be set separately.
		/// </summary>
		public Decimal? PremiBenefitPensioneComp
		{
			get
			{
				return premibenefitpensionecomp;
			}
			set
			{
				premibenefitpensionecomp = value;
				OnPropertyChanged(nameof(PremiBenefitPensioneComp));
			}
		}

		public Decimal? PremiBenefitAssistenzaSanitaria
		{
			get
			{
				return premibenefitassistenzasanitaria;
			}
			set
			{
				premibenefitassistenzasanitaria = value;
				OnPropertyChanged(nameof(PremiBenefitAssistenzaSanitaria));
			}
		}

		public Decimal? PremiBenefitPensioneComp2
		{
			get
			{
				return premibenefitpensionecomp2;
			}
			set
			{
				premibenefitpensionecomp2 = value;
				OnPropertyChanged(nameof(PremiBenefitPensioneComp2));
			}
		}

		public Decimal? PremiBenefitAssistenzaSanitaria2
		{
			get
			{
				return premibenefitassistenzasanitaria2;
			}
			set
			{
				premibenefitassistenzasanitaria2 = value;
				OnPropertyChanged(nameof(PremiBenefitAssistenzaSanitaria2));
			}
		}

		/// <summary>
		/// The Articolo51 amounts exist once per premium block: first, 2 and Altro. They are plain
		/// Decimal? fields with no link to the related PremiBenefit totals.
		/// </summary>
		public Decimal? PremiBenefitArticolo51
		{
			get
			{
				return premibenefitarticolo51;
			}
			set
			{
				premibenefitarticolo51 = value;
				OnPropertyChanged(nameof(PremiBenefitArticolo51));
			}
		}

		public Decimal? PremiBenefit2Articolo51
		{
			get
			{
				return premibenefit2articolo51;
			}
			set
			{
				premibenefit2articolo51 = value;
				OnPropertyChanged(nameof(PremiBenefit2Articolo51));
			}
		}

		public Decimal? PremiBenefitArticolo51Altro
		{
			get
			{
				return premibenefitarticolo51altro;
			}
			set
			{
				premibenefitarticolo51altro = value;
				OnPropertyChanged(nameof(PremiBenefitArticolo51Altro));
			}
		}

		/// <summary>
		/// Another tri-state flag. Null and false are distinct values for bindings and any saved
		/// column.
		/// </summary>
		public Boolean? OperazioniStraordinarieNonContinuativo
		{
			get
			{
				return operazionistraordinarienoncontinuativo;
			}
			set
			{
				operazionistraordinarienoncontinuativo = value;
				OnPropertyChanged(nameof(OperazioniStraordinarieNonContinuativo));
			}
		}

		/// <summary>
		/// The Altro reimbursement block mirrors RimborsiBeni field for field. It also adds a
		/// separate spending fiscal code, RimborsiBeniCodiceFiscaleSpesaAltro, which the first
		/// block lacks.
		/// </summary>
		public String RimborsiBeniCodiceFiscaleAltro
		{
			get
			{
				return rimborsibenicodicefiscalealtro;
			}
			set
			{
				rimborsibenicodicefiscalealtro = value;
				OnPropertyChanged(nameof(RimborsiBeniCodiceFiscaleAltro));
			}
		}

		public Int32? RimborsiBeniAnnoAltro
		{
			get
			{
				return rimborsibeniannoaltro;
			}
			set
			{
				rimborsibeniannoaltro = value;
				OnPropertyChanged(nameof(RimborsiBeniAnnoAltro));
			}
		}

		public Int16? RimborsiBeniCodiceDetraibileAltro
		{
			get
			{
				return rimborsibenicodicedetraibilealtro;
			}
			set
			{
				rimborsibenicodicedetraibilealtro = value;
				OnPropertyChanged(nameof(RimborsiBeniCodiceDetraibileAltro));
			}
		}

		public Int16? RimborsiBeniCodiceDeducibileAltro
		{
			get
			{
				return rimborsibenicodicededucibilealtro;
			}
			set
			{
				rimborsibenicodicededucibilealtro = value;
				OnPropertyChanged(nameof(RimborsiBeniCodiceDeducibileAltro));
			}
		}

		public Decimal? RimborsiBeniImportoAltro
		{
			get
			{
				return rimborsibeniimportoaltro;
			}
			set
			{
				rimborsibeniimportoaltro = value;
				OnPropertyChanged(nameof(RimborsiBeniImportoAltro));
			}
		}

		public String RimborsiBeniCodiceFiscaleSpesaAltro
		{
			get
			{
				return rimborsibenicodicefiscalespesaaltro;
			}
			set
			{
				rimborsibenicodicefiscalespesaaltro = value;
				OnPropertyChanged(nameof(RimborsiBeniCodiceFiscaleSpesaAltro));
			}
		}

		public Boolean? RimborsiBeniswDipendenteAltro
		{
			get
			{
				return rimborsibeniswdipendentealtro;
			}
			set
			{
				rimborsibeniswdipendentealtro = value;
				OnPropertyChanged(nameof(RimborsiBeniswDipendenteAltro));
			}
		}

		/// <summary>
		/// A tri-state Boolean? flag, stored and notified like the others.
		/// </summary>
		public Boolean? NoiPaDichiarante
		{
			get
			{
				return noipadichiarante;
			}
			set
			{
				noipadichiarante = value;
				OnPropertyChanged(nameof(NoiPaDichiarante));
			}
		}

		/// <summary>
		/// A fiscal code used alongside the second set of twelve monthly flags below. The setter
		/// does not validate the string.
		/// </summary>
		public String CodiceFiscalePerDenuncia
		{
			get
			{
				return codicefiscaleperdenuncia;
			}
			set
			{
				codicefiscaleperdenuncia = value;
				OnPropertyChanged(nameof(CodiceFiscalePerDenuncia));
			}
		}

		/// <summary>
		/// First of a second, separate set of twelve Boolean? monthly flags, 01 to 12. They share
		/// no backing fields with the INPDAPPeriodoDenuncia set, so the two sets can differ month
		/// by month.
		/// </summary>
		public Boolean? PeriodiRetributiviDenuncia01
		{
			get
			{
				return periodiretributividenuncia01;
			}
			set
			{
				periodiretributividenuncia01 = value;
				OnPropertyChanged(nameof(PeriodiRetributiviDenuncia01));
			}
		}

		public Boolean? PeriodiRetributiviDenuncia02
		{
			get
			{
				return periodiretributividenuncia02;
			}
			set
			{
				periodiretributividenuncia02 = value;
				OnPropertyChanged(nameof(PeriodiRetributiviDenuncia02));
			}
		}

		public Boolean? PeriodiRetributiviDenuncia03
		{
			get
			{
				return periodiretributividenuncia03;
			}
			set
			{
				periodiretributividenuncia03 = value;
				OnPropertyChanged(nameof(PeriodiRetributiviDenuncia03));
			}
		}

		public Boolean? PeriodiRetributiviDenuncia04
		{
			get
			{
				return periodiretributividenuncia04;
			}
			set
			{
				periodiretributividenuncia04 = value;
				OnPropertyChanged(nameof(PeriodiRetributiviDenuncia04));
			}
		}

		public Boolean? PeriodiRetributiviDenuncia05
		{
			get
			{
				return periodiretributividenuncia05;
			}
			set
			{
				periodiretributividenuncia05 = value;
				OnPropertyChanged(nameof(PeriodiRetributiviDenuncia05));
			}
		}

		public Boolean? PeriodiRetributiviDenuncia06
		{
			get
			{
				return periodiretributividenuncia06;
			}
			set
			{
				periodiretributividenuncia06 = value;
				OnPropertyChanged(nameof(PeriodiRetributiviDenuncia06));
			}
		}

		public Boolean? PeriodiRetributiviDenuncia07
		{
			get
			{
				return periodiretributividenuncia07;
			}
			set
			{
				periodiretributividenuncia07 = value;
				OnPropertyChanged(nameof(PeriodiRetributiviDenuncia07));
			}
		}

		public Boolean? PeriodiRetributiviDenuncia08
		{
			get
			{
				return periodiretributividenuncia08;
			}
			set
			{
				periodiretributividenuncia08 = value;
				OnPropertyChanged(nameof(PeriodiRetributiviDenuncia08));
			}
		}

		public Boolean? PeriodiRetributiviDenuncia09
		{
			get
			{
				return periodiretributividenuncia09;
			}
			set
			{
				periodiretributividenuncia09 = value;
				OnPropertyChanged(nameof(PeriodiRetributiviDenuncia09));
			}
		}

		public Boolean? PeriodiRetributiviDenuncia10
		{
			get
			{
				return periodiretributividenuncia10;
			}
			set
			{
				periodiretributividenuncia10 = value;
				OnPropertyChanged(nameof(PeriodiRetributiviDenuncia10));
			}
		}

		public Boolean? PeriodiRetributiviDenuncia11
		{
			get
			{
				return periodiretributividenuncia11;
			}
			set
			{
				periodiretributividenuncia11 = value;
				OnPropertyChanged(nameof(PeriodiRetributiviDenuncia11));
			}
		}

		public Boolean? PeriodiRetributiviDenuncia12
		{
			get
			{
				return periodiretributividenuncia12;
			}
			set
			{
				periodiretributividenuncia12 = value;
				OnPropertyChanged(nameof(PeriodiRetributiviDenuncia12));
			}
		}

		/// <summary>
		/// Int16? counterpart to the Boolean? sw730Integrativo. Code that uses either must pick the
		/// right property, since their types and values are not converted into each other.
		/// </summary>
		public Int16? Integrativo730
		{
			get
			{
				return integrativo730;
			}
			set
			{
				integrativo730 = value;
				OnPropertyChanged(nameof(Integrativo730));
			}
		}

		/// <summary>
		/// The CifreIntere and CifreDecimali attributes mark this amount with 7 integer and 2
		/// decimal digits. The setter itself applies neither limit: assigning 12345678.999 stores
		/// that exact value and notifies.
		/// </summary>
		[CifreIntere(7)]
		[CifreDecimali(2)]
		public Decimal? CreditoApeUtilizzato
		{
			get
			{
				return creditoapeutilizzato;
			}
			set
			{
				creditoapeutilizzato = value;
				OnPropertyChanged(nameof(CreditoApeUtilizzato));
			}
		}

		[CifreIntere(7)]
		[CifreDecimali(2)]
		public Decimal? CreditoApeRimborsato
		{
			get
			{
				return creditoaperimborsato;
			}
			set
			{
				creditoaperimborsato = value;
				OnPropertyChanged(nameof(CreditoApeRimborsato));
			}
		}

		/// <summary>
		/// Carries the same 7 and 2 digit attributes as the other marked amounts. Storage and
		/// notification are unchanged by them.
		/// </summary>
		[CifreIntere(7)]
		[CifreDecimali(2)]
		public Decimal? ErogazioneNatura
		{
			get
			{
				return erogazionenatura;
			}
			set
			{
				erogazionenatura = value;
				OnPropertyChanged(nameof(ErogazioneNatura));
			}
		}

		/// <summary>
		/// The start and end dates are independent DateTime? values. Neither setter checks that the
		/// start comes before the end, and any time-of-day part is kept as assigned.
		/// </summary>
		public DateTime? TitoloImpostaInizio
		{
			get
			{
				return titoloimpostainizio;
			}
			set
			{
				titoloimpostainizio = value;
				OnPropertyChanged(nameof(TitoloImpostaInizio));
			}
		}

		public DateTime? TitoloImpostaFine
		{
			get
			{
				return titoloimpostafine;
			}
			set
			{
				titoloimpostafine = value;
				OnPropertyChanged(nameof(TitoloImpostaFine));
			}
		}

		/// <summary>
		/// The day count is set on bridator own and is not computed from the start and end dates in this
		/// class.
		/// </summary>
		public Int32? TitoloImpostaGiorni
		{
			get
			{
				return titoloimpostagiorni;
			}
			set
			{
				titoloimpostagiorni = value;
				OnPropertyChanged(nameof(TitoloImpostaGiorni));
			}
		}

		/// <summary>
		/// In-kind benefit amounts for the first and numbered-2 premium blocks. They are stored
		/// alongside the PremiBenefit totals, not summed into them.
		/// </summary>
		[CifreIntere(7)]
		[CifreDecimali(2)]
		public Decimal? PremiBenefitNatura
		{
			get
			{
				return premibenefitnatura;
			}
			set
			{
				premibenefitnatura = value;
				OnPropertyChanged(nameof(PremiBenefitNatura));
			}
		}

		[CifreIntere(7)]
		[CifreDecimali(2)]
		public Decimal? PremiBenefit2Natura
		{
			get
			{
				return premibenefit2natura;
			}
			set
			{
				premibenefit2natura = value;
				OnPropertyChanged(nameof(PremiBenefit2Natura));
			}
		}

		/// <summary>
		/// Returned-sums block: a year plus deductible and detractible amounts. An Altro copy with
		/// its own fiscal code follows, and the two blocks never update each other.
		/// </summary>
		public Int32? SommeRestituiteAnno
		{
			get
			{
				return sommerestituiteanno;
			}
			set
			{
				sommerestituiteanno = value;
				OnPropertyChanged(nameof(SommeRestituiteAnno));
			}
		}

		[CifreIntere(7)]
		[CifreDecimali(2)]
		public Decimal? SommeRestituiteOneriDeducibili
		{
			get
			{
				return sommerestituiteonerideducibili;
			}
			set
			{
				sommerestituiteonerideducibili = value;
				OnPropertyChanged(nameof(SommeRestituiteOneriDeducibili));
			}
		}

		[CifreIntere(7)]
		[CifreDecimali(2)]
		public Decimal? SommeRestituiteOneriDetraibili
		{
			get
			{
				return sommerestituiteoneridetraibili;
			}
			set
			{
				sommerestituiteoneridetraibili = value;
				OnPropertyChanged(nameof(SommeRestituiteOneriDetraibili));
			}
		}

		/// <summary>
		/// LunghezzaMax(16) is the only length marker here, and the setter does not enforce it. A
		/// 17-character string is stored and notified unchanged.
		/// </summary>
		[LunghezzaMax(16)]
		public String SommeRestituiteCodiceFiscaleAltro
		{
			get
			{
				return sommerestituitecodicefiscalealtro;
			}
			set
			{
				sommerestituitecodicefiscalealtro = value;
				OnPropertyChanged(nameof(SommeRestituiteCodiceFiscaleAltro));
			}
		}

		public Int32? SommeRestituiteAnnoAltro
		{
			get
			{
				return sommerestituiteannoaltro;
			}
			set
			{
				sommerestituiteannoaltro = value;
				OnPropertyChanged(nameof(SommeRestituiteAnnoAltro));
			}
		}

		[CifreIntere(7)]
		[CifreDecimali(2)]
		public Decimal? SommeRestituiteOneriDeducibiliAltro
		{
			get
			{
				return sommerestituiteonerideducibilialtro;
			}
			set
			{
				sommerestituiteonerideducibilialtro = value;
				OnPropertyChanged(nameof(SommeRestituiteOneriDeducibiliAltro));
			}
		}

		[CifreIntere(7)]
		[CifreDecimali(2)]
		public Decimal? SommeRestituiteOneriDetraibiliAltro
		{
			get
			{
				return sommerestituiteoneridetraibilialtro;
			}
			set
			{
				sommerestituiteoneridetraibilialtro = value;
				OnPropertyChanged(nameof(SommeRestituiteOneriDetraibiliAltro));
			}
		}

		/// <summary>
		/// Three code and amount pairs, suffixed none, 2 and 3, each with its own fields. The slots
		/// are not ordered or deduplicated, so the same code can appear in more than one of them.
		/// </summary>
		public Int16? ParticolariTipologieCodice
		{
			get
			{
				return particolaritipologiecodice;
			}
			set
			{
				particolaritipologiecodice = value;
				OnPropertyChanged(nameof(ParticolariTipologieCodice));
			}
		}

		[CifreIntere(7)]
		[CifreDecimali(2)]
		public Decimal? ParticolariTipologieImporto
		{
			get
			{
				return particolaritipologieimporto;
			}
			set
			{
				particolaritipologieimporto = value;
				OnPropertyChanged(nameof(ParticolariTipologieImporto));
			}
		}

		public Int16? ParticolariTipologieCodice2
		{
			get
			{
				return particolaritipologiecodice2;
			}
			set
			{
				particolaritipologiecodice2 = value;
				OnPropertyChanged(nameof(ParticolariTipologieCodice2));
			}
		}

		[CifreIntere(7)]
		[CifreDecimali(2)]
		public Decimal? ParticolariTipologieImporto2
		{
			get
			{
				return particolaritipologieimporto2;
			}
			set
			{
				particolaritipologieimporto2 = value;
				OnPropertyChanged(nameof(ParticolariTipologieImporto2));
			}
		}

		public Int16? ParticolariTipologieCodice3
		{
			get
			{
				return particolaritipologiecodice3;
			}
			set
			{
				particolaritipologiecodice3 = value;
				OnPropertyChanged(nameof(ParticolariTipologieCodice3));
			}
		}

		[CifreIntere(7)]
		[CifreDecimali(2)]
		public Decimal? ParticolariTipologieImporto3
		{
			get
			{
				return particolaritipologieimporto3;
			}
			set
			{
				particolaritipologieimporto3 = value;
				OnPropertyChanged(nameof(ParticolariTipologieImporto3));
			}
		}

		/// <summary>
		/// Marked with the same 7 and 2 digit attributes as the other amounts. It is stored
		/// independently of the separate-taxation fields that follow.
		/// </summary>
		[CifreIntere(7)]
		[CifreDecimali(2)]
		public Decimal? DetrazioneNoCompartoSicurezza
		{
			get
			{
				return detrazionenocompartosicurezza;
			}
			set
			{
				detrazionenocompartosicurezza = value;
				OnPropertyChanged(nameof(DetrazioneNoCompartoSicurezza));
			}
		}

		/// <summary>
		/// Separate-taxation amounts come in pairs: an amount and its deductions, each for the
		/// current and the AP variant. That makes four independent Decimal? fields, and none is
		/// computed from another.
		/// </summary>
		[CifreIntere(7)]
		[CifreDecimali(2)]
		public Decimal? TassSeparataSicurezza
		{
			get
			{
				return tassseparatasicurezza;
			}
			set
			{
				tassseparatasicurezza = value;
				OnPropertyChanged(nameof(TassSeparataSicurezza));
			}
		}

		[CifreIntere(7)]
		[CifreDecimali(2)]
		public Decimal? TassSeparataSicurezzaDetrazioni
		{
			get
			{
				return tassseparatasicurezzadetrazioni;
			}
			set
			{
				tassseparatasicurezzadetrazioni = value;
				OnPropertyChanged(nameof(TassSeparataSicurezzaDetrazioni));
			}
		}

		[CifreIntere(7)]
		[CifreDecimali(2)]
		public Decimal? TassSeparataSicurezzaAP
		{
			get
			{
				return tassseparatasicurezzaap;
			}
			set
			{
				tassseparatasicurezzaap = value;
				OnPropertyChanged(nameof(TassSeparataSicurezzaAP));
			}
		}

		[CifreIntere(7)]
		[CifreDecimali(2)]
		public Decimal? TassSeparataSicurezzaDetrazioniAP
		{
			get
			{
				return tassseparatasicurezzadetrazioniap;
			}
			set
			{
				tassseparatasicurezzadetrazioniap = value;
				OnPropertyChanged(nameof(TassSeparataSicurezzaDetrazioniAP));
			}
		}

		/// <summary>
		/// Degree-related benefit amounts for the first and numbered-2 premium blocks. They have
		/// the same digit attributes and the same assign-then-notify setter as every other property
		/// in the class.
		/// </summary>
		[CifreIntere(7)]
		[CifreDecimali(2)]
		public Decimal? PremiBenefitLaurea
		{
			get
			{
				return premibenefitlaurea;
			}
			set
			{
				premibenefitlaurea = value;
				OnPropertyChanged(nameof(PremiBenefitLaurea));
			}
		}

		[CifreIntere(7)]
		[CifreDecimali(2)]
		public Decimal? PremiBenefit2Laurea
		{
			get
			{
				return premibenefit2laurea;
			}
			set
			{
				premibenefit2laurea = value;
				OnPropertyChanged(nameof(PremiBenefit2Laurea));
			}
		}
	}
}

using System;
using System.CodeDom.Compiler;
using System.ComponentModel;
using System.Diagnostics;
using System.Xml.Schema;
using System.Xml.Serialization;

namespace Aziende.Model.Addons
{
	[XmlRoot(Namespace = "", IsNullable = false)]
	[DebuggerStepThrough]
	[GeneratedCode("xsd", "4.8.3928.0")]
	[XmlType(AnonymousType = true)]
	[DesignerCategory("code")]
	[Serializable]
	public class EventoCIG
	{
		public IdentEventoCIG IdentEventoCIG
		{
			get
			{
				return this.identEventoCIGField;
			}
			set
			{
				this.identEventoCIGField = value;
			}
		}

		public Did Did
		{
			get
			{
				return this.didField;
			}
			set
			{
				this.didField = value;
			}
		}

		public PagDiretto PagDiretto
		{
			get
			{
				return this.pagDirettoField;
			}
			set
			{
				this.pagDirettoField = value;
			}
		}

		private IdentEventoCIG identEventoCIGField;
		private Did didField;
		private PagDiretto pagDirettoField;
	}

	[XmlRoot(Namespace = "", IsNullable = false)]
	[DebuggerStepThrough]
	[GeneratedCode("xsd", "4.8.3928.0")]
	[XmlType(AnonymousType = true)]
	[DesignerCategory("code")]
	[Serializable]
	public class Did
	{
		[XmlElement(Form = XmlSchemaForm.Unqualified)]
		public DidPresenzaDid PresenzaDid
		{
			get
			{
				return this.presenzaDidField;
			}
			set
			{
				this.presenzaDidField = value;
			}
		}

		[XmlElement("QualProf", Form = XmlSchemaForm.Unqualified)]
		public string[] QualProf
		{
			get
			{
				return this.qualProfField;
			}
			set
			{
				this.qualProfField = value;
			}
		}

		private DidPresenzaDid presenzaDidField;
		private string[] qualProfField;
	}

	[XmlRoot(Namespace = "", IsNullable = false)]
	[DebuggerStepThrough]
	[GeneratedCode("xsd", "4.8.3928.0")]
	[XmlType(AnonymousType = true)]
	[DesignerCategory("code")]
	[Serializable]
	public class PagDiretto
	{
		[XmlElement(Form = XmlSchemaForm.Unqualified)]
		public string IBAN
		{
			get
			{
				return this.iBANField;
			}
			set
			{
				this.iBANField = value;
			}
		}

		[XmlElement(Form = XmlSchemaForm.Unqualified)]
		public string CodSindacale
		{
			get
			{
				return this.codSindacaleField;
			}
			set
			{
				this.codSindacaleField = value;
			}
		}

		[XmlElement("ImpANF", Form = XmlSchemaForm.Unqualified)]
		public PagDirettoImpANF[] ImpANF
		{
			get
			{
				return this.impANFField;
			}
			set
			{
				this.impANFField = value;
			}
		}

		[XmlElement(Form = XmlSchemaForm.Unqualified)]
		public string TrattPens
		{
			get
			{
				return this.trattPensField;
			}
			set
			{
				this.trattPensField = value;
			}
		}

		[XmlElement(Form = XmlSchemaForm.Unqualified)]
		public PagDirettoDetrazLavDip DetrazLavDip
		{
			get
			{
				return this.detrazLavDipField;
			}
			set
			{
				this.detrazLavDipField = value;
			}
		}

		[XmlIgnore]
		public bool DetrazLavDipSpecified
		{
			get
			{
				return this.detrazLavDipFieldSpecified;
			}
			set
			{
				this.detrazLavDipFieldSpecified = value;
			}
		}

		[XmlElement(Form = XmlSchemaForm.Unqualified)]
		public PagDirettoDetrazCarichiFam DetrazCarichiFam
		{
			get
			{
				return this.detrazCarichiFamField;
			}
			set
			{
				this.detrazCarichiFamField = value;
			}
		}

		[XmlIgnore]
		public bool DetrazCarichiFamSpecified
		{
			get
			{
				return this.detrazCarichiFamFieldSpecified;
			}
			set
			{
				this.detrazCarichiFamFieldSpecified = value;
			}
		}

		private string iBANField;
		private string codSindacaleField;
		private PagDirettoImpANF[] impANFField;
		private string trattPensField;
		private PagDirettoDetrazLavDip detrazLavDipField;
		private bool detrazLavDipFieldSpecified;
		private PagDirettoDetrazCarichiFam detrazCarichiFamField;
		private bool detrazCarichiFamFieldSpecified;
	}

	[DebuggerStepThrough]
	[GeneratedCode("xsd", "4.8.3928.0")]
	[XmlType(AnonymousType = true)]
	[DesignerCategory("code")]
	[Serializable]
	public class PagDirettoImpANF
	{
		[XmlAttribute]
		public string TipoImporto
		{
			get
			{
				return this.tipoImportoField;
			}
			set
			{
				this.tipoImportoField = value;
			}
		}

		[XmlText]
		public string Value
		{
			get
			{
				return this.valueField;
			}
			set
			{
				this.valueField = value;
			}
		}

		private string tipoImportoField;
		private string valueField;
	}

	[XmlRoot(Namespace = "", IsNullable = false)]
	[DebuggerStepThrough]
	[GeneratedCode("xsd", "4.8.3928.0")]
	[XmlType(AnonymousType = true)]
	[DesignerCategory("code")]
	[Serializable]
	public class InfoAggCausaliContrib
	{
		[XmlElement(Form = XmlSchemaForm.Unqualified)]
		public string CodiceCausale
		{
			get
			{
				return this.codiceCausaleField;
			}
			set
			{
				this.codiceCausaleField = value;
			}
		}

		[XmlElement("IdentMotivoUtilizzoCausale", Form = XmlSchemaForm.Unqualified)]
		public InfoAggCausaliContribIdentMotivoUtilizzoCausale[] IdentMotivoUtilizzoCausale
		{
			get
			{
				return this.identMotivoUtilizzoCausaleField;
			}
			set
			{
				this.identMotivoUtilizzoCausaleField = value;
			}
		}

		[XmlElement(Form = XmlSchemaForm.Unqualified, DataType = "gYearMonth")]
		public string AnnoMeseRif
		{
			get
			{
				return this.annoMeseRifField;
			}
			set
			{
				this.annoMeseRifField = value;
			}
		}

		[XmlElement(Form = XmlSchemaForm.Unqualified, DataType = "nonNegativeInteger")]
		public string BaseRif
		{
			get
			{
				return this.baseRifField;
			}
			set
			{
				this.baseRifField = value;
			}
		}

		[XmlElement(Form = XmlSchemaForm.Unqualified)]
		public string ImportoAnnoMeseRif
		{
			get
			{
				return this.importoAnnoMeseRifField;
			}
			set
			{
				this.importoAnnoMeseRifField = value;
			}
		}

		private string codiceCausaleField;

		private InfoAggCausaliContribIdentMotivoUtilizzoCausale[] identMotivoUtilizzoCausaleField;

		private string annoMeseRifField;

		private string baseRifField;

		private string importoAnnoMeseRifField;
	}

	[DebuggerStepThrough]
	[DesignerCategory("code")]
	[GeneratedCode("xsd", "4.8.3928.0")]
	[XmlType(AnonymousType = true)]
	[Serializable]
	public class InfoAggCausaliContribIdentMotivoUtilizzoCausale
	{
		[XmlAttribute]
		public string TipoIdentMotivoUtilizzo
		{
			get
			{
				return this.tipoIdentMotivoUtilizzoField;
			}
			set
			{
				this.tipoIdentMotivoUtilizzoField = value;
			}
		}

		[XmlText]
		public string Value
		{
			get
			{
				return this.valueField;
			}
			set
			{
				this.valueField = value;
			}
		}

		private string tipoIdentMotivoUtilizzoField;
		private string valueField;
	}

	[XmlRoot(Namespace = "", IsNullable = false)]
	[DebuggerStepThrough]
	[GeneratedCode("xsd", "4.8.3928.0")]
	[XmlType(AnonymousType = true)]
	[DesignerCategory("code")]
	[Serializable]
	public class DatiParticolari
	{
		[XmlElement("EccMassSportSpet", typeof(EccMassSportSpet))]
		[XmlElement("EccedenzaMassimale", typeof(EccedenzaMassimale))]
		public object Item
		{
			get
			{
				return this.itemField;
			}
			set
			{
				this.itemField = value;
			}
		}

		[XmlElement(Form = XmlSchemaForm.Unqualified, DataType = "nonNegativeInteger")]
		public string QuotaImpDistacco
		{
			get
			{
				return this.quotaImpDistaccoField;
			}
			set
			{
				this.quotaImpDistaccoField = value;
			}
		}

		[XmlElement("Preavviso")]
		public Preavviso[] Preavviso
		{
			get
			{
				return this.preavvisoField;
			}
			set
			{
				this.preavvisoField = value;
			}
		}

		public Bonus Bonus
		{
			get
			{
				return this.bonusField;
			}
			set
			{
				this.bonusField = value;
			}
		}

		public Bonus284 Bonus284
		{
			get
			{
				return this.bonus284Field;
			}
			set
			{
				this.bonus284Field = value;
			}
		}

		[XmlArrayItem("Partita", IsNullable = false)]
		public Partita[] Estero
		{
			get
			{
				return this.esteroField;
			}
			set
			{
				this.esteroField = value;
			}
		}

		public TipoLavSportSpet TipoLavSportSpet
		{
			get
			{
				return this.tipoLavSportSpetField;
			}
			set
			{
				this.tipoLavSportSpetField = value;
			}
		}

		[XmlArrayItem("Brano", IsNullable = false)]
		public Brano[] SalaIncisione
		{
			get
			{
				return this.salaIncisioneField;
			}
			set
			{
				this.salaIncisioneField = value;
			}
		}

		[XmlArrayItem("CompensoDiritti", Form = XmlSchemaForm.Unqualified, IsNullable = false)]
		public DirittiCompensoDiritti[] Diritti
		{
			get
			{
				return this.dirittiField;
			}
			set
			{
				this.dirittiField = value;
			}
		}

		public ContribAtipica ContribAtipica
		{
			get
			{
				return this.contribAtipicaField;
			}
			set
			{
				this.contribAtipicaField = value;
			}
		}

		[XmlArrayItem("ContribSindAnno", IsNullable = false)]
		public ContribSindAnno[] ContribSindacalisti
		{
			get
			{
				return this.contribSindacalistiField;
			}
			set
			{
				this.contribSindacalistiField = value;
			}
		}

		public ContrattoRiallineamento ContrattoRiallineamento
		{
			get
			{
				return this.contrattoRiallineamentoField;
			}
			set
			{
				this.contrattoRiallineamentoField = value;
			}
		}

		public LavDomicilio LavDomicilio
		{
			get
			{
				return this.lavDomicilioField;
			}
			set
			{
				this.lavDomicilioField = value;
			}
		}

		public DispIntermittenti DispIntermittenti
		{
			get
			{
				return this.dispIntermittentiField;
			}
			set
			{
				this.dispIntermittentiField = value;
			}
		}

		public DispSomministrati DispSomministrati
		{
			get
			{
				return this.dispSomministratiField;
			}
			set
			{
				this.dispSomministratiField = value;
			}
		}

		[XmlArrayItem("Conv", IsNullable = false)]
		public Conv[] ConvBilat
		{
			get
			{
				return this.convBilatField;
			}
			set
			{
				this.convBilatField = value;
			}
		}

		[XmlArrayItem("Mese2011", Form = XmlSchemaForm.Unqualified, IsNullable = false)]
		public CalGiorn2011Mese2011[] CalGiorn2011
		{
			get
			{
				return this.calGiorn2011Field;
			}
			set
			{
				this.calGiorn2011Field = value;
			}
		}

		public FormazCIG FormazCIG
		{
			get
			{
				return this.formazCIGField;
			}
			set
			{
				this.formazCIGField = value;
			}
		}

		[XmlElement(Form = XmlSchemaForm.Unqualified)]
		public DatiParticolariFondiSpeciali FondiSpeciali
		{
			get
			{
				return this.fondiSpecialiField;
			}
			set
			{
				this.fondiSpecialiField = value;
			}
		}

		public PremioRis PremioRis
		{
			get
			{
				return this.premioRisField;
			}
			set
			{
				this.premioRisField = value;
			}
		}

		public IndVolo50PerCento IndVolo50PerCento
		{
			get
			{
				return this.indVolo50PerCentoField;
			}
			set
			{
				this.indVolo50PerCentoField = value;
			}
		}

		private object itemField;

		private string quotaImpDistaccoField;

		private Preavviso[] preavvisoField;

		private Bonus bonusField;

		private Bonus284 bonus284Field;

		private Partita[] esteroField;

		private TipoLavSportSpet tipoLavSportSpetField;

		private Brano[] salaIncisioneField;

		private DirittiCompensoDiritti[] dirittiField;

		private ContribAtipica contribAtipicaField;

		private ContribSindAnno[] contribSindacalistiField;

		private ContrattoRiallineamento contrattoRiallineamentoField;

		private LavDomicilio lavDomicilioField;

		private DispIntermittenti dispIntermittentiField;

		private DispSomministrati dispSomministratiField;

		private Conv[] convBilatField;

		private CalGiorn2011Mese2011[] calGiorn2011Field;

		private FormazCIG formazCIGField;

		private DatiParticolariFondiSpeciali fondiSpecialiField;

		private PremioRis premioRisField;

		private IndVolo50PerCento indVolo50PerCentoField;
	}

	[XmlRoot(Namespace = "", IsNullable = false)]
	[DebuggerStepThrough]
	[GeneratedCode("xsd", "4.8.3928.0")]
	[XmlType(AnonymousType = true)]
	[DesignerCategory("code")]
	[Serializable]
	public class EccMassSportSpet
	{
		[XmlElement("EccMassSpet", typeof(EccMassSpet))]
		[XmlElement("EccMassSport", typeof(EccMassSport))]
		public object Item
		{
			get
			{
				return this.itemField;
			}
			set
			{
				this.itemField = value;
			}
		}

		private object itemField;
	}

	[DebuggerStepThrough]
	[DesignerCategory("code")]
	[GeneratedCode("xsd", "4.8.3928.0")]
	[XmlType(AnonymousType = true)]
	[XmlRoot(Namespace = "", IsNullable = false)]
	[Serializable]
	public class EccMassSpet
	{
		[XmlElement(Form = XmlSchemaForm.Unqualified, DataType = "nonNegativeInteger")]
		public string ImpEccMassSpet
		{
			get
			{
				return this.impEccMassSpetField;
			}
			set
			{
				this.impEccMassSpetField = value;
			}
		}

		[XmlElement(Form = XmlSchemaForm.Unqualified)]
		public string ContrEccMassSpet
		{
			get
			{
				return this.contrEccMassSpetField;
			}
			set
			{
				this.contrEccMassSpetField = value;
			}
		}

		[XmlElement(Form = XmlSchemaForm.Unqualified)]
		public string ContrSolidarietaSpet
		{
			get
			{
				return this.contrSolidarietaSpetField;
			}
			set
			{
				this.contrSolidarietaSpetField = value;
			}
		}

		private string impEccMassSpetField;

		private string contrEccMassSpetField;

		private string contrSolidarietaSpetField;
	}

	[DebuggerStepThrough]
	[DesignerCategory("code")]
	[GeneratedCode("xsd", "4.8.3928.0")]
	[XmlType(AnonymousType = true)]
	[XmlRoot(Namespace = "", IsNullable = false)]
	[Serializable]
	public class EccMassSport
	{
		[XmlElement(Form = XmlSchemaForm.Unqualified, DataType = "nonNegativeInteger")]
		public string ImpEccMass1Sport
		{
			get
			{
				return this.impEccMass1SportField;
			}
			set
			{
				this.impEccMass1SportField = value;
			}
		}

		[XmlElement(Form = XmlSchemaForm.Unqualified)]
		public string ContrEccMass1Sport
		{
			get
			{
				return this.contrEccMass1SportField;
			}
			set
			{
				this.contrEccMass1SportField = value;
			}
		}

		[XmlElement(Form = XmlSchemaForm.Unqualified)]
		public string ContrSolidarietaSport
		{
			get
			{
				return this.contrSolidarietaSportField;
			}
			set
			{
				this.contrSolidarietaSportField = value;
			}
		}

		[XmlElement(Form = XmlSchemaForm.Unqualified, DataType = "nonNegativeInteger")]
		public string ImpEccMass2Sport
		{
			get
			{
				return this.impEccMass2SportField;
			}
			set
			{
				this.impEccMass2SportField = value;
			}
		}

		[XmlElement(Form = XmlSchemaForm.Unqualified)]
		public string ContrEccMass2Sport
		{
			get
			{
				return this.contrEccMass2SportField;
			}
			set
			{
				this.contrEccMass2SportField = value;
			}
		}

		private string impEccMass1SportField;

		private string contrEccMass1SportField;

		private string contrSolidarietaSportField;

		private string impEccMass2SportField;

		private string contrEccMass2SportField;
	}

	[DebuggerStepThrough]
	[DesignerCategory("code")]
	[GeneratedCode("xsd", "4.8.3928.0")]
	[XmlType(AnonymousType = true)]
	[XmlRoot(Namespace = "", IsNullable = false)]
	[Serializable]
	public class EccedenzaMassimale
	{
		[XmlElement(Form = XmlSchemaForm.Unqualified, DataType = "nonNegativeInteger")]
		public string ImponibileEccMass
		{
			get
			{
				return this.imponibileEccMassField;
			}
			set
			{
				this.imponibileEccMassField = value;
			}
		}

		[XmlElement(Form = XmlSchemaForm.Unqualified)]
		public string ContributoEccMass
		{
			get
			{
				return this.contributoEccMassField;
			}
			set
			{
				this.contributoEccMassField = value;
			}
		}

		private string imponibileEccMassField;

		private string contributoEccMassField;
	}

	[XmlRoot(Namespace = "", IsNullable = false)]
	[DebuggerStepThrough]
	[GeneratedCode("xsd", "4.8.3928.0")]
	[XmlType(AnonymousType = true)]
	[DesignerCategory("code")]
	[Serializable]
	public class Bonus
	{
		[XmlElement(Form = XmlSchemaForm.Unqualified, DataType = "nonNegativeInteger")]
		public string ImportoBonus
		{
			get
			{
				return this.importoBonusField;
			}
			set
			{
				this.importoBonusField = value;
			}
		}

		[XmlElement(Form = XmlSchemaForm.Unqualified, DataType = "gYearMonth")]
		public string Decorrenza
		{
			get
			{
				return this.decorrenzaField;
			}
			set
			{
				this.decorrenzaField = value;
			}
		}

		private string importoBonusField;
		private string decorrenzaField;
	}

	[XmlRoot(Namespace = "", IsNullable = false)]
	[DebuggerStepThrough]
	[GeneratedCode("xsd", "4.8.3928.0")]
	[XmlType(AnonymousType = true)]
	[DesignerCategory("code")]
	[Serializable]
	public class Bonus284
	{
		[XmlElement(Form = XmlSchemaForm.Unqualified)]
		public string ImportoBonus
		{
			get
			{
				return this.importoBonusField;
			}
			set
			{
				this.importoBonusField = value;
			}
		}

		[XmlElement(Form = XmlSchemaForm.Unqualified)]
		public string IdCertificazione
		{
			get
			{
				return this.idCertificazioneField;
			}
			set
			{
				this.idCertificazioneField = value;
			}
		}

		private string importoBonusField;
		private string idCertificazioneField;
	}

	[XmlRoot(Namespace = "", IsNullable = false)]
	[DebuggerStepThrough]
	[GeneratedCode("xsd", "4.8.3928.0")]
	[XmlType(AnonymousType = true)]
	[DesignerCategory("code")]
	[Serializable]
	public class Partita
	{
		public TipoContribuzioneEstero TipoContribuzioneEstero
		{
			get
			{
				return this.tipoContribuzioneEsteroField;
			}
			set
			{
				this.tipoContribuzioneEsteroField = value;
			}
		}

		[XmlElement(Form = XmlSchemaForm.Unqualified)]
		public PartitaImponibile Imponibile
		{
			get
			{
				return this.imponibileField;
			}
			set
			{
				this.imponibileField = value;
			}
		}

		[XmlElement(Form = XmlSchemaForm.Unqualified)]
		public string ContributoEstero
		{
			get
			{
				return this.contributoEsteroField;
			}
			set
			{
				this.contributoEsteroField = value;
			}
		}

		private TipoContribuzioneEstero tipoContribuzioneEsteroField;
		private PartitaImponibile imponibileField;
		private string contributoEsteroField;
	}

	[DebuggerStepThrough]
	[DesignerCategory("code")]
	[GeneratedCode("xsd", "4.8.3928.0")]
	[XmlType(AnonymousType = true)]
	[Serializable]
	public class PartitaImponibile
	{
		[XmlAttribute]
		public PartitaImponibileTipoImp TipoImp
		{
			get
			{
				return this.tipoImpField;
			}
			set
			{
				this.tipoImpField = value;
			}
		}

		[XmlText(DataType = "nonNegativeInteger")]
		public string Value
		{
			get
			{
				return this.valueField;
			}
			set
			{
				this.valueField = value;
			}
		}

		private PartitaImponibileTipoImp tipoImpField;
		private string valueField;
	}

	[DesignerCategory("code")]
	[DebuggerStepThrough]
	[GeneratedCode("xsd", "4.8.3928.0")]
	[XmlType(AnonymousType = true)]
	[XmlRoot(Namespace = "", IsNullable = false)]
	[Serializable]
	public class TipoLavSportSpet
	{
		[XmlElement(Form = XmlSchemaForm.Unqualified)]
		public string TipoRapportoLav
		{
			get
			{
				return this.tipoRapportoLavField;
			}
			set
			{
				this.tipoRapportoLavField = value;
			}
		}

		[XmlElement(Form = XmlSchemaForm.Unqualified)]
		public string CodiceQualifica
		{
			get
			{
				return this.codiceQualificaField;
			}
			set
			{
				this.codiceQualificaField = value;
			}
		}

		private string tipoRapportoLavField;
		private string codiceQualificaField;
	}
}

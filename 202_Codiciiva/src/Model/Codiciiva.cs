/*
 * Defines the bindable models for codes and their links. Codiciiva carries one code row plus its
 * ListaRaccordi of Raccordoredditi, and Vociredditi is a plain record for an item a link can refer
 * to. Each property setter of the two bindable classes stores the value and passes the property's
 * name to OnPropertyChanged. Both bindable classes implement IDataErrorInfo: the indexer is asked
 * one column at a time and returns a message only for that column. On every call it also sets
 * IsValid for the object as a whole.
 */
using System;
using System.ComponentModel.DataAnnotations;
using System.Collections.ObjectModel;
using Libreria;
using Libreria.Model;
using System.ComponentModel;
using System.Windows.Controls;

namespace Codiciiva.Model
{
    /// <summary>
    /// Model of one code row as handed to and from the provider. Only Codice and Descrizione are
    /// checked by the indexer; every other property accepts any value, including null for the
    /// nullable ones.
    /// </summary>
    public class Codiciiva : ZENRELORModel, IDataErrorInfo
    {
        /// <summary>
        /// The provider finds existing rows, and GetCodiciiva finds their links, by this text.
        /// Changing it on a loaded model makes Aggiorna look up a different row.
        /// </summary>
        [LunghezzaMax(10)]
        public string Codice
        {
            get { return codice; }
            set
            {
                codice = value;
                OnPropertyChanged("Codice");
            }
        }

        /// <summary>
        /// This is the second of the two fields the indexer requires. Null and the empty string
        /// both count as missing, but a string of spaces passes.
        /// </summary>
        [LunghezzaMax(50)]
        public string Descrizione
        {
            get { return descrizione; }
            set
            {
                descrizione = value;
                OnPropertyChanged("Descrizione");
            }
        }

        /// <summary>
        /// Nullable, so a code can carry no value at all. The setter stores whatever it is given
        /// without checking it against the attributes.
        /// </summary>
        [CifreIntere(2), CifreDecimali(2)]
        public decimal? Aliquota
        {
            get { return aliquota; }
            set
            {
                aliquota = value;
                OnPropertyChanged("Aliquota");
            }
        }

        [LunghezzaMax(25)]
        public string ArticoloEsenzione
        {
            get { return articoloesenzione; }
            set
            {
                articoloesenzione = value;
                OnPropertyChanged("ArticoloEsenzione");
            }
        }

        [CifreIntere(3), CifreDecimali(2)]
        public decimal? IvaIndetraibile
        {
            get { return ivaindetraibile; }
            set
            {
                ivaindetraibile = value;
                OnPropertyChanged("IvaIndetraibile");
            }
        }

        [CifreIntere(3), CifreDecimali(2)]
        public decimal? CostoIndetraibile
        {
            get { return costoindetraibile; }
            set
            {
                costoindetraibile = value;
                OnPropertyChanged("CostoIndetraibile");
            }
        }

        [CifreIntere(2)]
        public int? NumeroContropartita
        {
            get { return numerocontropartita; }
            set
            {
                numerocontropartita = value;
                OnPropertyChanged("NumeroContropartita");
            }
        }

        /// <summary>
        /// Ventilazione, CalcoloProRata and AutofatturaReverseCharge are plain bool. A new model
        /// therefore starts with false for them, not null as with the bool? properties further
        /// down.
        /// </summary>
        public bool Ventilazione
        {
            get { return ventilazione; }
            set
            {
                ventilazione = value;
                OnPropertyChanged("Ventilazione");
            }
        }
        public bool CalcoloProRata
        {
            get { return calcoloprorata; }
            set
            {
                calcoloprorata = value;
                OnPropertyChanged("CalcoloProRata");
            }
        }

        public bool AutofatturaReverseCharge
        {
            get { return autofatturareversecharge; }
            set
            {
                autofatturareversecharge = value;
                OnPropertyChanged("AutofatturaReverseCharge");
            }
        }

        /// <summary>
        /// A byte? here, while Raccordoredditi has a string property with the same name.
        /// </summary>
        [CifreIntere(1)]
        public byte? TipoOperazione
        {
            get { return tipooperazione; }
            set
            {
                tipooperazione = value;
                OnPropertyChanged("TipoOperazione");
            }
        }
        [LunghezzaMax(1)]
        public string TipoIntrastat
        {
            get { return tipointrastat; }
            set
            {
                tipointrastat = value;
                OnPropertyChanged("TipoIntrastat");
            }
        }

        /// <summary>
        /// PlafondAcquisti through RimborsoCreditoTrimestrale are byte? with no attributes, so each
        /// holds 0 to 255 or null.
        /// </summary>
        public byte? PlafondAcquisti
        {
            get { return plafondacquisti; }
            set
            {
                plafondacquisti = value;
                OnPropertyChanged("PlafondAcquisti");
            }
        }

        public byte? PlafondVendite
        {
            get { return plafondvendite; }
            set
            {
                plafondvendite = value;
                OnPropertyChanged("PlafondVendite");
            }
        }

        public byte? ComunicazioneDatiIvaVendite
        {
            get { return comunicazionedatiivavendite; }
            set
            {
                comunicazionedatiivavendite = value;
                OnPropertyChanged("ComunicazioneDatiIvaVendite");
            }
        }

        public byte? ComunicazioneDatiIvaAcquisti
        {
            get { return comunicazionedatiivaacquisti; }
            set
            {
                comunicazionedatiivaacquisti = value;
                OnPropertyChanged("ComunicazioneDatiIvaAcquisti");
            }
        }

        public byte? RimborsoCreditoTrimestrale
        {
            get { return rimborsocreditotrimestrale; }
            set
            {
                rimborsocreditotrimestrale = value;
                OnPropertyChanged("RimborsoCreditoTrimestrale");
            }
        }

        /// <summary>
        /// AgenziaViaggi and BeniUsati are plain strings; the setter accepts text of any length,
        /// whatever the attribute states.
        /// </summary>
        [LunghezzaMax(1)]
        public string AgenziaViaggi
        {
            get { return agenziaviaggi; }
            set
            {
                agenziaviaggi = value;
                OnPropertyChanged("AgenziaViaggi");
            }
        }

        [LunghezzaMax(1)]
        public string BeniUsati
        {
            get { return beniusati; }
            set
            {
                beniusati = value;
                OnPropertyChanged("BeniUsati");
            }
        }

        /// <summary>
        /// Being byte?, this accepts 0 to 255 or null in the setter.
        /// </summary>
        [CifreIntere(2)]
        public byte? PercentualeBeniUsati
        {
            get { return percentualebeniusati; }
            set
            {
                percentualebeniusati = value;
                OnPropertyChanged("PercentualeBeniUsati");
            }
        }

        [CifreIntere(2), CifreDecimali(2)]
        public decimal? AgricolturaCompensazione
        {
            get { return agricolturacompensazione; }
            set
            {
                agricolturacompensazione = value;
                OnPropertyChanged("AgricolturaCompensazione");
            }
        }

        /// <summary>
        /// The bool? properties keep three states: true, false, and null for no value.
        /// </summary>
        public bool? AgricolturaIvaTeorica
        {
            get { return agricolturaivateorica; }
            set
            {
                agricolturaivateorica = value;
                OnPropertyChanged("AgricolturaIvaTeorica");
            }
        }

        public bool? Precaricato
        {
            get { return precaricato; }
            set
            {
                precaricato = value;
                OnPropertyChanged("Precaricato");
            }
        }

        [LunghezzaMax(50)]
        public string DescrizioneStampa
        {
            get { return descrizionestampa; }
            set
            {
                descrizionestampa = value;
                OnPropertyChanged("DescrizioneStampa");
            }
        }

        [CifreIntere(2)]
        public short? OrdineGestioneCorrispettivi
        {
            get { return ordinegestionecorrispettivi; }
            set
            {
                ordinegestionecorrispettivi = value;
                OnPropertyChanged("OrdineGestioneCorrispettivi");
            }
        }
        /// <summary>
        /// The name passed to OnPropertyChanged is the exact property name, lowercase sw prefix
        /// included, as with the other sw properties.
        /// </summary>
        public bool? swCorrispettiviVentilazione
        {
            get { return swcorrispettiviventilazione; }
            set
            {
                swcorrispettiviventilazione = value;
                OnPropertyChanged("swCorrispettiviVentilazione");
            }
        }

        public bool? swCalcoloRitenuta
        {
            get { return swcalcoloritenuta; }
            set
            {
                swcalcoloritenuta = value;
                OnPropertyChanged("swCalcoloRitenuta");
            }
        }

        [CifreIntere(1)]
        public int? RepartoRegistratoreCassa
        {
            get { return repartoregistratorecassa; }
            set
            {
                repartoregistratorecassa = value;
                OnPropertyChanged("RepartoRegistratoreCassa");
            }
        }

        [LunghezzaMax(10)]
        public string Natura
        {
            get { return natura; }
            set
            {
                natura = value;
                OnPropertyChanged("Natura");
            }
        }

        public bool? swContributoCassa
        {
            get { return swcontributocassa; }
            set
            {
                swcontributocassa = value;
                OnPropertyChanged("swContributoCassa");
            }
        }
        [LunghezzaMax(100)]
        public string RiferimentoNormativo
        {
            get { return riferimentonormativo; }
            set
            {
                riferimentonormativo = value;
                OnPropertyChanged("RiferimentoNormativo");
            }
        }

        /// <summary>
        /// Always null, so no object-level message is ever reported; every message comes from the
        /// indexer.
        /// </summary>
        public string Error
        {
            get { return null; }
        }

        /// <summary>
        /// Each call checks both required fields whatever columnName is. IsValid is reset to true,
        /// then set to false if Codice or Descrizione is null or empty, but the message is returned
        /// only for the column asked. For example, with Codice "A1" and Descrizione "", asking for
        /// "Codice" returns null yet leaves IsValid false. Asking for "Descrizione" returns "Campo
        /// obbligatorio".
        /// </summary>
        public string this[string columnName]
        {
            get
            {
                IsValid = true;
                string errore = "Campo obbligatorio";
                string errorenulla = null;
                if (String.IsNullOrEmpty(this.Codice)) 
                {
                    IsValid = false; 
                    if (columnName == "Codice") { errorenulla = errore; } 
                }
                if (String.IsNullOrEmpty(this.Descrizione))
                {
                    IsValid = false;
                    if (columnName == "Descrizione") { errorenulla = errore; }
                }
                return errorenulla;
            }
        }

        /// <summary>
        /// GetCodiciiva always sets this list. A model built with new has null here until it is
        /// assigned.
        /// </summary>
        public ObservableCollection<Raccordoredditi> ListaRaccordi
        {
            get { return listaraccordi; }
            set
            {
                listaraccordi = value;
                OnPropertyChanged("ListaRaccordi");
            }
        }


        /// <summary>
        /// Backing fields for the properties above. Every setter writes its field and notifies even
        /// when the new value equals the old one.
        /// </summary>
        private string codice;
        private string descrizione;
        private decimal? aliquota;
        private string articoloesenzione;
        private decimal? ivaindetraibile;
        private decimal? costoindetraibile;
        private int? numerocontropartita;
        private bool ventilazione;
        private bool calcoloprorata;
        private bool autofatturareversecharge;
        private byte? tipooperazione;
        private string tipointrastat;
        private byte? plafondacquisti;
        private byte? plafondvendite;
        private byte? comunicazionedatiivavendite;
        private byte? comunicazionedatiivaacquisti;
        private byte? rimborsocreditotrimestrale;
        private string agenziaviaggi;
        private string beniusati;
        private byte? percentualebeniusati;
        private decimal? agricolturacompensazione;
        private bool? agricolturaivateorica;
        private bool? precaricato;
        private string descrizionestampa;
        private short? ordinegestionecorrispettivi;
        private bool? swcorrispettiviventilazione;
        private bool? swcalcoloritenuta;
        private int? repartoregistratorecassa;
        private string natura;
        private bool? swcontributocassa;
        private string riferimentonormativo;
        private ObservableCollection<Raccordoredditi> listaraccordi;

    }
    /// <summary>
    /// Model of one link row between a code, by CodiceIva, and an item, by IdVoceReddito. An Id of
    /// 0 is what AggiornaRaccordo treats as a new link. CodiceIva is the text GetCodiciiva matches
    /// against Codiciiva.Codice.
    /// </summary>
    public class Raccordoredditi: ZENRELORModel, IDataErrorInfo
    {
        public int Id
        {
            set
            {
                this.id = value;
                OnPropertyChanged("Id");
            }
            get
            {
                return id;
            }
        }
        /// <summary>
        /// A plain int, so an unset item shows as 0, which the indexer reports as missing.
        /// </summary>
        public int IdVoceReddito
        {
            set
            {
                this.idvocereddito = value;
                OnPropertyChanged("IdVoceReddito");
            }
            get
            {
                return idvocereddito;
            }
        }
        /// <summary>
        /// Nullable and never checked by the indexer, so a link can be saved without it.
        /// </summary>
        public int? IdSchedaContabile
        {
            set
            {
                this.idschedacontabile = value;
                OnPropertyChanged("IdSchedaContabile");
            }
            get
            {
                return idschedacontabile;
            }
        }
        /// <summary>
        /// Not checked by the indexer; a link with an empty CodiceIva matches no code in
        /// GetCodiciiva.
        /// </summary>
        [LunghezzaMax(10)]
        public string CodiceIva
        {
            set
            {
                this.codiceiva = value;
                OnPropertyChanged("CodiceIva");
            }
            get
            {
                return codiceiva;
            }
        }
        [LunghezzaMax(2)]
        public string TipoOperazione
        {
            set
            {
                this.tipooperazione = value;
                OnPropertyChanged("TipoOperazione");
            }
            get
            {
                return tipooperazione;
            }
        }
        [LunghezzaMax(2)]
        public string TipoImportoPianoconti
        {
            set
            {
                this.tipoimportopianoconti = value;
                OnPropertyChanged("TipoImportoPianoconti");
            }
            get
            {
                return tipoimportopianoconti;
            }
        }
        public string Error
        {
            get { return null; }
        }

        /// <summary>
        /// Three fields are required: IdVoceReddito must not be 0, and TipoOperazione and
        /// TipoImportoPianoconti must not be null or empty. As in Codiciiva, IsValid reflects all
        /// three on every call while only the asked column gets the message. So a link with
        /// IdVoceReddito 5, TipoOperazione "A" and an empty TipoImportoPianoconti returns null for
        /// "IdVoceReddito" but is still not valid.
        /// </summary>
        public string this[string columnName]
        {
            get
            {
                IsValid = true;
                string errore = "Campo obbligatorio";
                string errorenulla = null;
                if (this.IdVoceReddito == 0)
                {
                    IsValid = false;
                    if (columnName == "IdVoceReddito") { errorenulla = errore; }
                }
                if (String.IsNullOrEmpty(this.TipoOperazione))
                {
                    IsValid = false;
                    if (columnName == "TipoOperazione") { errorenulla = errore; }
                }
                if (String.IsNullOrEmpty(this.TipoImportoPianoconti))
                {
                    IsValid = false;
                    if (columnName == "TipoImportoPianoconti") { errorenulla = errore; }
                }
                
                return errorenulla;
            }
        }
        /// <summary>
        /// Carries no attribute and is not required by the indexer.
        /// </summary>
        public string Descrizione
        {
            set
            {
                this.descrizione = value;
                OnPropertyChanged("Descrizione");
            }
            get
            {
                return descrizione;
            }
        }
        /// <summary>
        /// id starts at 0, the new-link marker that AggiornaRaccordo acts on.
        /// </summary>
        private int id;
        private int idvocereddito;
        private int? idschedacontabile;
        private string codiceiva;
        private string tipooperazione;
        private string tipoimportopianoconti;
        private string descrizione;
    }
    /// <summary>
    /// Plain record with no change notification or validation. LeggiVociRaccordo creates one for
    /// each vociredditi row it keeps, so values change only by reloading.
    /// </summary>
    public class Vociredditi
    {
        public int Id { get; set; }
        public string Descrizione { get; set; }
        public string TipoImportoIva { get; set; }
        public int NumeroCifre { get; set; }
        /// <summary>
        /// LeggiVociRaccordo builds these only from records whose Aliquota is null.
        /// </summary>
        public decimal? Aliquota { get; set; }
        public string Registro { get; set; }
    }
}

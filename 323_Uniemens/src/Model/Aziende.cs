/*
 * Defines data classes for companies, their entity positions, their office holders, a studio and a
 * per-period record for one company position. Aziende and Studio use plain auto-properties.
 * Aziendeenti, Aziendecarichprinevani and Uniemensazienda send every setter through
 * OnPropertyChanged from the Libreria.ZENRELORModel base. Aziende groups its positions and office
 * holders in lists, and Uniemensazienda points back to one position through IdAziendeEnti.
 * Uniemensazienda also carries three collections of further per-period data.
 */
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Data.SqlClient;
using System.Windows;
using System.Windows.Controls;

namespace Uniemens.Model
{
    /// <summary>
    /// Setting these auto-properties does not call OnPropertyChanged, unlike the setters in the
    /// classes below. None of the lists is created here, so each stays null until a caller assigns
    /// it.
    /// </summary>
    public class Aziende : Libreria.ZENRELORModel
    {
        public int Id { get; set; }
        public short Codice { get; set; }
        public string RagionprineVane { get; set; }
        public string CodiceFiscale { get; set; }
        /// <summary>
        /// Nullable here, while Studio declares its own IdStudio as a non-nullable int.
        /// </summary>
        public int? IdStudio { get; set; }
        public string CAP { get; set; }
        public string ISTAT { get; set; }
        public string FormaGiuridica { get; set; }
        /// <summary>
        /// AziendeEnti and PosizioniEnpals share the element type Aziendeenti but are separate
        /// lists, so one Aziendeenti can appear in either, both or neither.
        /// </summary>
        public List<Aziendeenti> AziendeEnti { get; set; }
        public List<Aziendecarichprinevani> AziendeCarichprineVani { get; set; }
        public List<Aziendeenti> PosizioniEnpals { get; set; }
        public bool swUniemensPosAgri { get; set; }
    }
    public class Aziendeenti : Libreria.ZENRELORModel
    {
        /// <summary>
        /// Each setter stores the value and then raises a change notification with the property
        /// name as a string literal; renaming a property without updating bridator literal breaks
        /// binding refresh.
        /// </summary>
        int id;
        public int Id
        {
            get { return id; }
            set { id = value; OnPropertyChanged("Id"); }
        }

        int tipoente;
        public int TipoEnte
        {
            get { return tipoente; }
            set { tipoente = value; OnPropertyChanged("TipoEnte"); }
        }

        string matricola;
        /// <summary>
        /// The Libreria.LunghezzaMax attribute only annotates the property with the number 13. The
        /// setter itself accepts a string of any length.
        /// </summary>
        [Libreria.LunghezzaMax(13)]
        public string Matricola
        {
            get { return matricola; }
            set { matricola = value; OnPropertyChanged("Matricola"); }
        }

        string descrizione;
        [Libreria.LunghezzaMax(50)]
        public string Descrizione
        {
            get { return descrizione; }
            set { descrizione = value; OnPropertyChanged("Descrizione"); }
        }

        /// <summary>
        /// Nullable, so the flag has three states: true, false and not set.
        /// </summary>
        bool? swesclusioneinvio;
        public bool? swEsclusioneInvio
        {
            get { return swesclusioneinvio; }
            set { swesclusioneinvio = value; OnPropertyChanged("swEsclusioneInvio"); }
        }

        /// <summary>
        /// Has no setter and no backing field of its own.
        /// </summary>
        [Libreria.LunghezzaMax(63)]
        public string DescrizioneMatricola
        {
            get
            {
                // Built again from the two backing fields on every read. The Descrizione and
                // Matricola setters notify only their own names, so nothing here announces a
                // change to this value. A null part counts as an empty string: Descrizione null
                // and Matricola "ABC" give " ABC".
                return descrizione + " " + matricola;
            }
        }

        string dacomune;
        public string DAComune
        {
            get { return dacomune; }
            set { dacomune = value; OnPropertyChanged("DAComune"); }
        }

        /// <summary>
        /// Nullable like DATipoDitta2 below, so a missing value stays distinct from 0.
        /// </summary>
        int? dacida;
        public int? DACida
        {
            get { return dacida; }
            set { dacida = value; OnPropertyChanged("DACida"); }
        }

        int? datipoditta2;
        public int? DATipoDitta2
        {
            get { return datipoditta2; }
            set { datipoditta2 = value; OnPropertyChanged("DATipoDitta2"); }
        }
    } 
    /// <summary>
    /// Holds one office holder's names and fiscal code. Each of its four setters notifies under its
    /// own property name.
    /// </summary>
    public class Aziendecarichprinevani : Libreria.ZENRELORModel
    {
        string ragionprinevane;
        public string RagionprineVane
        {
            get { return ragionprinevane; }
            set { ragionprinevane = value; OnPropertyChanged("RagionprineVane"); }
        }

        string cognome;
        public string Cognome
        {
            get { return cognome; }
            set { cognome = value; OnPropertyChanged("Cognome"); }
        }

        string nome;
        public string Nome
        {
            get { return nome; }
            set { nome = value; OnPropertyChanged("Nome"); }
        }

        string codicefiscale;
        public string CodiceFiscale 
        {
            get { return codicefiscale; }
            set { codicefiscale = value; OnPropertyChanged("CodiceFiscale"); }
        }
    } 
    /// <summary>
    /// Plain auto-properties with no change notification. It carries both an Id and a separate
    /// IdStudio, and two distinct fiscal-code fields.
    /// </summary>
    public class Studio : Libreria.ZENRELORModel
    {
        public int Id { get; set; }
        public string RagionprineVane { get; set; }
        public string CodiceFiscale { get; set; }
        public byte? TipoProfessionista { get; set; }
        public int IdStudio { get; set; }
        public string CodiceFiscaleStudio { get; set; }
    } 
    /// <summary>
    /// Refers to a position by the IdAziendeEnti number, not by holding an Aziendeenti object. Anno
    /// and Mese together give the period.
    /// </summary>
    public class Uniemensazienda : Libreria.ZENRELORModel
    {
        int id;
        public int Id
        {
            get { return id; }
            set { id = value; OnPropertyChanged("Id"); }
        }

        int idaziendeenti;
        public int IdAziendeEnti
        {
            get { return idaziendeenti; }
            set { idaziendeenti = value; OnPropertyChanged("IdAziendeEnti"); }
        }

        short anno;
        /// <summary>
        /// A short holds values up to 32767, so a four-digit year such as 2024 fits.
        /// </summary>
        [Libreria.CifreIntere(4)]
        public short Anno
        {
            get { return anno; }
            set { anno = value; OnPropertyChanged("Anno"); }
        }

        byte mese;
        /// <summary>
        /// A byte accepts 0 to 255, and nothing in the setter limits it to 1 through 12.
        /// </summary>
        [Libreria.CifreIntere(2)]
        public byte Mese
        {
            get { return mese; }
            set { mese = value; OnPropertyChanged("Mese"); }
        }

        DateTime? dataesecutivita;
        public DateTime? DataEsecutivita
        {
            get { return dataesecutivita; }
            set { dataesecutivita = value; OnPropertyChanged("DataEsecutivita"); }
        }

        bool swtrattquotalav;
        public bool swTrattQuotaLav
        {
            get { return swtrattquotalav; }
            set { swtrattquotalav = value; OnPropertyChanged("swTrattQuotaLav"); }
        }

        short numerolavoratori;
        public short NumeroLavoratori
        {
            get { return numerolavoratori; }
            set { numerolavoratori = value; OnPropertyChanged("NumeroLavoratori"); }
        }

        short forzaaziendale;
        public short ForzaAziendale
        {
            get { return forzaaziendale; }
            set { forzaaziendale = value; OnPropertyChanged("ForzaAziendale"); }
        }

        string fondointerprofrevoca;
        [Libreria.LunghezzaMax(4)]
        public string FondoInterprofRevoca
        {
            get { return fondointerprofrevoca; }
            set { fondointerprofrevoca = value; OnPropertyChanged("FondoInterprofRevoca"); }
        }

        short numerodenuncieindividuali;
        public short NumeroDenuncieIndividuali
        {
            get { return numerodenuncieindividuali; }
            set { numerodenuncieindividuali = value; OnPropertyChanged("NumeroDenuncieIndividuali"); }
        }

        int totaleadebito;
        /// <summary>
        /// The setter stores any int, negative values included. The Libreria.CifreIntere(6)
        /// attribute is only an annotation on the property.
        /// </summary>
        [Libreria.CifreIntere(6)]
        public int TotaleADebito
        {
            get { return totaleadebito; }
            set { totaleadebito = value; OnPropertyChanged("TotaleADebito"); }
        }

        int totaleacredito;
        [Libreria.CifreIntere(6)]
        public int TotaleACredito
        {
            get { return totaleacredito; }
            set { totaleacredito = value; OnPropertyChanged("TotaleACredito"); }
        }

        /// <summary>
        /// These three members are public fields rather than properties, so replacing a collection
        /// raises no OnPropertyChanged. They start null until assigned. Adding or removing items
        /// raises the ObservableCollection's own change events.
        /// </summary>
        public ObservableCollection<Uniemenstag> Ttag;
        public ObservableCollection<Uniemenscigazienda> Uniemenscigazienda;
        public ObservableCollection<Uniemenssindacati> UniemensSindacati;
    }
} 

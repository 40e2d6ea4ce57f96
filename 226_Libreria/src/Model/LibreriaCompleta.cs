using Newtonsoft.Json;
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Net.Mail;
using WS = LibreriaWS;
using System.Data.SqlClient;
using System.Net.NetworkInformation;
using Microsoft.SqlServer.Management.Smo;
using Microsoft.SqlServer.Management.Common;
using System.Management;
using Microsoft.Win32;
using System.Xml.Serialization;
using ICSharpCode.SharpZipLib;
using ICSharpCode.SharpZipLib.Zip;
using MimeKit;
using MailKit.Net.Imap;
using MailKit.Net.Smtp;
using MailKit.Search;
using MailKit;
using MailKit.Security;
using MimeKit.Utils;
using Image = System.Drawing.Image;
using System.Xml.Schema;
using System.Security.Cryptography.X509Certificates;
using System.Net.Security;
using MailKit.Net.Pop3;
using System.Net.Http.Headers;
using Microsoft.SqlServer.Management.Sdk.Sfc;
using System.Windows.Media.TextFormatting;
using System.Media;
using System.Windows.Forms;
using System.Security.Policy;
using LibreriaWeb;
using Microsoft.EntityFrameworkCore;
using Libreria.DataContext;
using Libreria.Model;
using Libreria.DataContext.Mapping;
using System.Linq.Expressions;
using static Libreria.InfoGlobali;
using Microsoft.SqlServer.Management.Smo.Agent;

namespace Libreria.Model
{
    /// <summary>
    // =============================================================================================================================
    //
    //          SCHEMA: (VENDITABANCO)
    //
    //          TABELLA: venditabancochiusure
    //
    //              DESCRIZIONE: Chiusure Punto Vendita
    //
    // Data creazione:      Giovedì 23 Maggio 2019
    //
    // <summary>
    public class venditabancochiusure
    {

        ///<summary>Identificativo univoco</summary>
        public Int32 Id { get; set; }

        /// <summary>
        /// The closure belongs to the till user under this name. Together with the date and time
        /// below, it identifies one closing of the point of sale.
        /// </summary>
        public string Username { get; set; }

        /// <summary>
        /// The date and the time of day are kept in separate columns, so the moment of closing only
        /// exists when both are read together.
        /// </summary>
        public DateTime DataChiusura { get; set; }

        /// <summary>
        /// TimeSpan holds a time of day here, so a valid value stays under 24 hours.
        /// </summary>
        public TimeSpan OraChiusura { get; set; }

        /// <summary>
        /// All the amounts below are nullable. Null means not entered, which totals must treat
        /// apart from zero.
        /// </summary>
        public decimal? Apertura { get; set; }

        public decimal? TotaleIncassi { get; set; }

        public decimal? TotaleIncassi99 { get; set; }

        public decimal? Prelievi { get; set; }

        public decimal? Versamenti { get; set; }

        /// <summary>
        /// From here to Euro500 each field is a count of pieces per coin or note, not an amount.
        /// The cash value is the sum of count times face value. Example: Cent50 = 3 and Euro20 = 2
        /// give 3 × 0.50 + 2 × 20 = 41.50. A null count adds nothing.
        /// </summary>
        public Int32? Cent1 { get; set; }

        public Int32? Cent2 { get; set; }

        public Int32? Cent5 { get; set; }

        public Int32? Cent10 { get; set; }

        public Int32? Cent20 { get; set; }

        public Int32? Cent50 { get; set; }

        /// <summary>
        /// The euro counts follow the same rule, with face values from 1 to 500.
        /// </summary>
        public Int32? Euro1 { get; set; }

        public Int32? Euro2 { get; set; }

        public Int32? Euro5 { get; set; }

        public Int32? Euro10 { get; set; }

        public Int32? Euro20 { get; set; }

        public Int32? Euro50 { get; set; }

        public Int32? Euro100 { get; set; }

        public Int32? Euro200 { get; set; }

        public Int32? Euro500 { get; set; }


        /// <summary>
        /// Costruttore
        /// </summary>
        public venditabancochiusure()
        {
        }

    }



    /// <summary>
    // =============================================================================================================================
    //
    //          SCHEMA: (VENDITABANCO)
    //
    //          TABELLA: venditabancomovimenti
    //
    //              DESCRIZIONE: Movimenti Cassa
    //
    // Data creazione:      Mercoledì 15 Maggio 2019
    //
    // <summary>



    public class venditabancomovimenti
    {

        ///<summary>Identificativo univoco</summary>
        public Int32 Id { get; set; }

        /// <summary>
        /// The till user the movement belongs to, in the same form as the user on closures.
        /// </summary>
        public string Username { get; set; }

        public DateTime DataMovimento { get; set; }

        /// <summary>
        /// The number is not nullable, so every movement must get one before it is saved.
        /// </summary>
        public Int32 NumeroMovimento { get; set; }

        public string TipoMovimento { get; set; }

        /// <summary>
        /// The field is not nullable, so every cash movement must point to an existing payment type
        /// through the navigation below.
        /// </summary>
        public Int32 IdTipoIncasso { get; set; }

        /// <summary>
        /// The amount is required. Whether it adds to or takes from the till depends on the
        /// movement type, not on a sign rule enforced here.
        /// </summary>
        public decimal Importo { get; set; }

        public string DescrizioneMovimento { get; set; }

        public string Utente { get; set; }

        ///<summary>Stato movimento</summary>
        public string swStato { get; set; }

        /// <summary>
        /// The registration date and time are nullable and kept apart from the movement date. A
        /// movement can exist before it is registered.
        /// </summary>
        public DateTime? DataRegistrazione { get; set; }

        public TimeSpan? OraRegistrazione { get; set; }

        ///Tipi Incassi
        public virtual tipiincassi tipiincassi { get; set; }





        /// <summary>
        /// Costruttore
        /// </summary>
        public venditabancomovimenti()
        {
        }

    }


    /// <summary>
    // =============================================================================================================================
    //
    //          SCHEMA: (APP)
    //
    //          TABELLA: vettori
    //
    //              DESCRIZIONE: Vettori Trasporto
    //
    // Data creazione:      Sabato 7 Novembre 2015
    //
    // <summary>



    public class vettori
    {

        /// <summary>
        /// The carrier has bridator own key, while bridator name and details live in the linked master
        /// record.
        /// </summary>
        public int Id { get; set; }

        /// <summary>
        /// The master-record reference is required, so a carrier cannot be saved without an
        /// existing record to point to.
        /// </summary>
        public Int32 IdAnagrafica { get; set; }


        ///Anagrafica soggetti
        public virtual anagrafica anagrafica { get; set; }



        ///Clienti Fornitori
        public virtual List<clifor> clifor { get; set; }


        ///Movimenti di Magazzino
        public virtual List<movimentimagazzino> movimentimagazzino { get; set; }




        /// <summary>
        /// Costruttore
        /// </summary>
        public vettori()
        {
            // Both lists start empty so a new carrier can be linked to customers, suppliers and
            // stock movements before saving.
            this.clifor = new List<clifor>();
            this.movimentimagazzino = new List<movimentimagazzino>();
        }


    }


    /// <summary>
    // =============================================================================================================================
    //
    //          SCHEMA: (PAGHE)
    //
    //          TABELLA: vocipaga / vls_e_paghe
    //
    //              DESCRIZIONE: Elementi retributivi in tipo voce
    //
    // Data creazione:      Sabato 21 Novembre 2015
    //
    // <summary>



    public class vocipaga
    {

        ///<summary>Identificativo univoco tabella</summary>
        public Int32 Id { get; set; }

        ///<summary>Id contratto collettivo</summary>
        public Int32? IdContratto { get; set; }

        ///<summary>Codice</summary>
        public Int16 Codice { get; set; }

        ///<summary>Descrizione</summary>
        public string Descrizione { get; set; }

        ///<summary>Tipo E/C/A/ I</summary>
        public string Tipo { get; set; }

        ///<summary>Tipo Competenza R/E_P</summary>
        public string TipoCompetenza { get; set; }

        ///<summary>Registro _A C_A E_P F_D P R R2 S T</summary>
        public Int16? Registro { get; set; }

        ///<summary>Tipo Anzianità N, D, S</summary>
        public string TipoAnzianita { get; set; }

        ///<summary>Quadro DM</summary>
        public string QuadroDm { get; set; }

        ///<summary>Codice DM</summary>
        public string CodiceDm { get; set; }

        ///<summary>Voce con esclusione di stampa cedolino</summary>
        public bool? swEsclusioneStampa { get; set; }

        ///<summary>Voce di riferimento</summary>
        public Int16? VoceRichiamata { get; set; }

        ///<summary>Tipo imponibile sociale = 1,2,3,4,5,6</summary>
        public Int16? TipoImponibilprineVane { get; set; }

        ///<summary>Percentuale imponibile sociale</summary>
        public Int16? PercentualeImponibilprineVane { get; set; }

        ///<summary>Imponibile fiscale fisso</summary>
        public bool? swImponibile1 { get; set; }

        ///<summary>Imponibile fiscale fisso</summary>
        public bool? swImponibile2 { get; set; }

        ///<summary>Imponibile fiscale fisso</summary>
        public bool? swImponibile3 { get; set; }

        ///<summary>Imponibile fiscale fisso</summary>
        public bool? swImponibile4 { get; set; }

        ///<summary>Imponibile fiscale fisso</summary>
        public bool? swImponibile5 { get; set; }

        ///<summary>Imponibile fiscale fisso</summary>
        public bool? swImponibile6 { get; set; }

        ///<summary>Tipo imponibile sociale = 1,2,3,4,5,6</summary>
        public Int16? TipoImponibileFiscale { get; set; }

        ///<summary>Percentuale imponibile sociale</summary>
        public Int16? PercentualeImponibileFiscale { get; set; }

        ///<summary>Limite giornaliero per cumulo imponibile assicurativo</summary>
        public decimal? LimiteDiaria { get; set; }

        ///<summary>Detassazione premi di produttività contrattuale</summary>
        public bool? swDetassazionePremi { get; set; }

        ///<summary>Esenzione irpef giornaliero automatico</summary>
        public decimal? EsenzioneGiornaliera { get; set; }

        ///<summary>Retribuzione accessoria Inpdap</summary>
        public bool? swRetribuzioniAccessorieInpdap { get; set; }

        ///<summary>Imponibile malattia</summary>
        public bool? swImponibileMalattia { get; set; }

        ///<summary>Forzatura disoccupazione</summary>
        public bool? swForzaturaDisoccupazione { get; set; }

        ///<summary>Moltiplicatore divietitivo 1,2,3</summary>
        public Int16? TipoMoltiplicatore { get; set; }

        ///<summary>Tipo voce automatica</summary>
        public string TipoVoceAutomatica { get; set; }

        ///<summary>Id codice di presenza collegato</summary>
        public Int32? CollegamentoPresenze { get; set; }

        ///<summary>Id elemento collegato</summary>
        public Int32? CollegamentoElemento { get; set; }

        ///<summary>Id maggiorazione collegata</summary>
        public Int32? CollegamentoMaggiorazione { get; set; }

        ///<summary>Percentuale di retribuzione fissa</summary>
        public decimal? PercentualeRetribuzione { get; set; }

        ///<summary>Sezione prospetto contabile</summary>
        public string ProspettoContabileSezione { get; set; }

        ///<summary>Rigo prospetto contabile</summary>
        public Int16? ProspettoContabileRigo { get; set; }

        ///<summary>Trattenuta da sottrarre nel prospetto contabile</summary>
        public bool? ProspettoContabileSottrazione { get; set; }

        ///<summary>Non considerare per TFR Annuale</summary>
        public bool? swEsclusioneDm { get; set; }

        ///<summary>Tipo retribuzione ENPALS</summary>
        public string TipoRetribuzioneEnpals { get; set; }

        ///<summary>Rimborsi spese</summary>
        public bool? swRimborsiSpese { get; set; }

        ///<summary>Rimborsi spese soggetti Irap</summary>
        public bool? swRimborsiSpeseSoggettiIrap { get; set; }

        ///<summary>Banca ore</summary>
        public Int32? IdBancaOre { get; set; }

        ///<summary>Tipo banca ore</summary>
        public string BancaOreTipo { get; set; }

        ///<summary>Tipo retribuzione personale ministeriale</summary>
        public string TipoRetribuzionePM { get; set; }

        ///<summary>Percentuale di accantonamento voce straordinario personale ministeriale</summary>
        public decimal? PercentualeAccantonamento { get; set; }

        ///<summary>GGE Covid</summary>
        public decimal? CollegamentoOreGiornaliere { get; set; }

        ///<summary>Tipo retribuzioni accessorie</summary>
        public string TipoRetribuzioniAccessorie { get; set; }

        ///<summary>Bonus carburante</summary>
        public bool? swBonusCarburante { get; set; }

        ///<summary>Fringe benefits</summary>
        public bool? swFringeBenefits { get; set; }

        ///<summary>Detassazione mance</summary>
        public bool? swDetassazioneMance { get; set; }

        ///<summary>Detassazione per lavoro festivo turismo</summary>
        public bool? swDetassazioneTurismo { get; set; }

        ///<summary>Compensi sportivi dilettantistici</summary>
        public bool? swCompensoSportivo { get; set; }

        ///<summary>Esclusione della voce nelle comunicazioni esonero legge 23/4/2021</summary>
        public bool? swEsclusioneEsoneroL2342021 { get; set; }


        ///Contratti Collettivi
        public virtual contratti contratti { get; set; }


        ///Tabelle Codici di Presenza
        public virtual presenzecodici presenzecodici { get; set; }


        ///Tabelle Elementi Retributivi
        public virtual elementiretributivi elementiretributivi { get; set; }


        ///Tipi di maggiorazione retribuzione
        public virtual tipimaggiorazione tipimaggiorazione { get; set; }


        ///Banca Ore
        public virtual bancaore bancaore { get; set; }



        ////Regola di calcolo elementi retributivi in tipo voce
        public virtual List<vocipagacalcoli> vocipagacalcoli { get; set; }


        ////Elementi retributivi in tipo voce associati alle selezioni
        public virtual List<vocipagaselezionivoci> vocipagaselezionivoci { get; set; }


        ////Lavoro ratei
        public virtual List<rapportilavororatei> rapportilavororatei { get; set; }


        ////Corpo cedolino
        public virtual List<cedolinicorpo> cedolinicorpo { get; set; }




        /// <summary>
        /// Costruttore
        /// </summary>
        public vocipaga()
        {
            // The calculation rules, selection links, accrual lines and payslip lines all start
            // empty. Code building a pay item can add to them without checking for null.
            this.vocipagacalcoli = new List<vocipagacalcoli>();
            this.vocipagaselezionivoci = new List<vocipagaselezionivoci>();
            this.rapportilavororatei = new List<rapportilavororatei>();
            this.cedolinicorpo = new List<cedolinicorpo>();
        }


    }


    /// <summary>
    // =============================================================================================================================
    //
    //          SCHEMA: (PAGHE)
    //
    //          TABELLA: vocipagacalcoli / vls_e_paghe_calcoli
    //
    //              DESCRIZIONE: Regole di calcolo elementi retributivi in tipo voce
    //
    // Data creazione:      Sabato 12 Maggio 2018
    //
    // <summary>
    public class vocipagacalcoli
    {

        ///<summary>Identificativo univoco tabella</summary>
        public Int32 Id { get; set; }

        ///<summary>Id voce</summary>
        public Int32 IdVoce { get; set; }

        ///<summary>Elemento retributivi di riferimento R(ELEMENTI)/A(VOCE AUTOMATICA)/E(ELEMENTI)/C(CODICI DI PRESENZA)/M(MAGGIORAZIONE)</summary>
        public string Tipo { get; set; }

        ///<summary>Progressivo</summary>
        public Int16 Progressivo { get; set; }

        ///<summary>Valore retribuzione base 1=Assente, 2=Convenzionale, 3=Onnicomprensivo, 4=Compenso</summary>
        public string TipoValore { get; set; }

        ///<summary>Valore fisso da moltiplicare al valore orario</summary>
        public decimal Valore { get; set; }

        ///<summary>Operazione + -</summary>
        public string Operazione { get; set; }






        ///Tabelle Voci
        public virtual vocipaga vocipaga { get; set; }



        /// <summary>
        /// Costruttore
        /// </summary>
        public vocipagacalcoli()
        {
        }

    }


    /// <summary>
    // =============================================================================================================================
    //
    //          SCHEMA: (PAGHE)
    //
    //          TABELLA: vocipagaselezioni / vls_e_paghe_selezioni
    //
    //              DESCRIZIONE: Contenitore selezioni elementi retributivi in tipo voce
    //
    // Data creazione:      Venerdì 26 Giugno 2015
    //
    // <summary>



    public class vocipagaselezioni
    {

        ///<summary>Identificativo univoco tabella</summary>
        public Int32 Id { get; set; }

        ///<summary>Id contratto</summary>
        public Int32? IdContratto { get; set; }

        ///<summary>Descrizione selezione</summary>
        public string Descrizione { get; set; }

        ///<summary>Id selezione</summary>
        public Int32? IdSelezione { get; set; }

        ///<summary>Tipo selezione</summary>
        public string Tipo { get; set; }

        ///<summary>Mese di riferimento selezione voci zero</summary>
        public Int32? Mese { get; set; }






        ///Contratti Collettivi
        public virtual contratti contratti { get; set; }


        ///Rapporti di lavoro
        public virtual List<rapportilavorovarianti> rapportilavorovarianti { get; set; }


        ////Elementi retributivi in tipo voce associati alle selezioni
        public virtual List<vocipagaselezionivoci> vocipagaselezionivoci { get; set; }




        /// <summary>
        /// Costruttore
        /// </summary>
        public vocipagaselezioni()
        {
            // Both lists start empty so a new selection can be filled with pay items and contract
            // variants before it is saved.
            this.rapportilavorovarianti = new List<rapportilavorovarianti>();
            this.vocipagaselezionivoci = new List<vocipagaselezionivoci>();
        }

    }

    /// <summary>
    // =============================================================================================================================
    //
    //          SCHEMA: (PAGHE)
    //
    //          TABELLA: vocipagaselezionivoci / vls_e_paghe_selezioni_voci
    //
    //              DESCRIZIONE: Elementi retributivi in tipo voce associati alle selezioni
    //
    // Data creazione:      Domenica 8 Maggio 2016
    //
    // <summary>
    public class vocipagaselezionivoci
    {

        ///<summary>Identificativo univoco tabella</summary>
        public Int32 Id { get; set; }

        ///<summary>Id selezione</summary>
        public Int32 IdSelezione { get; set; }

        ///<summary>Progressivo</summary>
        public Int16 Progressivo { get; set; }

        ///<summary>Id voce</summary>
        public Int32 IdVoce { get; set; }


        ///Contenitore selezioni voce elemento retributivo
        public virtual vocipagaselezioni vocipagaselezioni { get; set; }


        ///Elementi retributivi in tipo voce
        public virtual vocipaga vocipaga { get; set; }



        /// <summary>
        /// Costruttore
        /// </summary>
        public vocipagaselezionivoci()
        {
        }

    }


    /// <summary>
    // =============================================================================================================================
    //
    //          SCHEMA: (FISCALE)
    //
    //          TABELLA: vociredditi / vir_t_voce
    //
    //              DESCRIZIONE: Tabella voci per redditi
    //
    // Data creazione:      Sabato 13 Giugno 2015
    //
    // <summary>
    public class vociredditi
    {

        ///<summary>Identificativo univoco tabella</summary>
        public Int32 Id { get; set; }

        ///<summary>Descrizione</summary>
        public string Descrizione { get; set; }

        ///<summary>Tipo importo per iva</summary>
        public string TipoImportoIva { get; set; }

        ///<summary>Numero di cifre da considerare per la compensazioni volontarie</summary>
        public Int32 NumeroCifre { get; set; }

        ///<summary>Aliquota iva per operazione</summary>
        public decimal? Aliquota { get; set; }

        ///<summary>Registro dop tesoreria</summary>
        public string Registro { get; set; }

        ///<summary>Quadro ministeriale</summary>
        public string Quadro { get; set; }

        ///<summary>Identificativo codice quadro</summary>
        public string Codice { get; set; }

        ///<summary>Segno del rigo +</summary>
        public string Segno { get; set; }

        ///<summary>Formula</summary>
        public string Formula { get; set; }

        ///<summary>SezioneIrap</summary>
        public string SezioneIrap { get; set; }



        ///Tabella: vociredditiesercizio  
        public virtual List<vociredditiesercizio> vociredditiesercizio { get; set; }



        /// <summary>
        /// Costruttore
        /// </summary>
        public vociredditi()
        {
            // The yearly settings start empty. A new income item has no year-specific rows until
            // they are added.
            this.vociredditiesercizio = new List<vociredditiesercizio>();
        }

    }


    /// <summary>
    // =============================================================================================================================
    //
    //          SCHEMA: (FISCALE)
    //
    //          TABELLA: vociredditiesercizio / vir_t_voce_esercizio
    //
    //              DESCRIZIONE: Esercizi voci di reddito
    //
    // Data creazione:      Sabato 13 Giugno 2015
    //
    // <summary>
    public class vociredditiesercizio
    {

        ///<summary>Identificativo univoco tabella</summary>
        public Int32 Id { get; set; }

        ///<summary>Id tabella vociredditi</summary>
        public Int32 IdVoceReddito { get; set; }

        ///<summary>Esercizio</summary>
        public Int32 Esercizio { get; set; }

        ///<summary>Quadro ministeriale</summary>
        public string Quadro { get; set; }

        ///<summary>Posizione rigo importo</summary>
        public Int32 PosizioneRigoImporto { get; set; }

        ///<summary>Posizione rigo imposta</summary>
        public Int32? PosizioneRigoImposta { get; set; }



        ///Tabella: vociredditi  
        public virtual vociredditi vociredditi { get; set; }



        /// <summary>
        /// Costruttore
        /// </summary>
        public vociredditiesercizio()
        {
        }

    }


    /// <summary>
    // =============================================================================================================================
    //
    //          SCHEMA: (APP)
    //
    //          TABELLA: zone
    //
    //              DESCRIZIONE: Zone
    //
    // Data creazione:      Sabato 17 Dicembre 2022
    //
    // <summary>



    public class zone
    {

        ///<summary>Identificativo univoco tabella</summary>
        public String Codice { get; set; }

        ///<summary>Descrizione</summary>
        public string Descrizione { get; set; }



        ///Anagrafica Clienti e Fornitori
        public virtual List<clifor> clifor { get; set; }


        ///Articoli e beni
        public virtual List<articoli> articoli { get; set; }







        /// <summary>
        /// Costruttore
        /// </summary>
        public zone()
        {
            // The zone's key is the string Codice, not a numeric Id. Customers, suppliers and
            // articles refer to it by that code, so changing a code means updating those
            // references too.
            this.clifor = new List<clifor>();
            this.articoli = new List<articoli>();
        }

    }

}

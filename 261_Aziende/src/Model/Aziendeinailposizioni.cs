/*
 * Describes one INAIL position of an Aziende: its number, check code, office, opening and closing
 * dates, type and tariff codes, plus a Selezionato flag. Yearly figures live in
 * Aziendeinailposizionianno, which points back here through its InailPosizioni property. Every
 * setter stores the value and then calls the inherited OnPropertyChanged with the property name,
 * so the new value is readable when that call runs.
 */
using Libreria;
using System;
using System.ComponentModel.DataAnnotations;

namespace Aziende.Model
{
    public class Aziendeinailposizioni : ZENRELORModel
    {
        private int id;
        public int Id
        {
            get { return id; }
            set { id = value; OnPropertyChanged("Id"); }
        }

        private Model.Aziende azienda;
        public Model.Aziende Azienda
        {
            get { return azienda; }
            set { azienda = value; OnPropertyChanged("Azienda"); }
        }

        private string descrizione;
        [LunghezzaMax(40)]
        public string Descrizione
        {
            get { return descrizione; }
            set { descrizione = value; OnPropertyChanged("Descrizione"); }
        }

        /// <summary>
        /// Numero and ControCodice are separate nullable values. Nothing here computes or checks
        /// one from the other.
        /// </summary>
        private int? numero;
        [CifreIntere(8)]
        public int? Numero
        {
            get { return numero; }
            set { numero = value; OnPropertyChanged("Numero"); }
        }

        /// <summary>
        /// byte? holds 0 to 255, which covers the two digits tagged by CifreIntere(2).
        /// </summary>
        private byte? controcodice;
        [CifreIntere(2)]
        public byte? ControCodice
        {
            get { return controcodice; }
            set { controcodice = value; OnPropertyChanged("ControCodice"); }
        }

        private int? inailsede;
        [CifreIntere(5)]
        public int? InailSede
        {
            get { return inailsede; }
            set { inailsede = value; OnPropertyChanged("InailSede"); }
        }

        /// <summary>
        /// DataApertura and DataChiusura are independent DateTime? values. Nothing here requires
        /// the closing date to follow the opening date, and null leaves the position without that
        /// date.
        /// </summary>
        private DateTime? dataapertura;
        public DateTime? DataApertura
        {
            get { return dataapertura; }
            set { dataapertura = value; OnPropertyChanged("DataApertura"); }
        }

        private DateTime? datachiusura;
        public DateTime? DataChiusura
        {
            get { return datachiusura; }
            set { datachiusura = value; OnPropertyChanged("DataChiusura"); }
        }

        /// <summary>
        /// Tipo (byte?) and TipoInt (int?) are two separate fields, both tagged CifreIntere(1).
        /// Setting one does not update the other.
        /// </summary>
        private byte? tipo;
        [CifreIntere(1)]
        public byte? Tipo
        {
            get { return tipo; }
            set { tipo = value; OnPropertyChanged("Tipo"); }
        }

        private int? tipoint;
        [CifreIntere(1)]
        public int? TipoInt
        {
            get { return tipoint; }
            set { tipoint = value; OnPropertyChanged("TipoInt"); }
        }

        /// <summary>
        /// VoceTariffa and VoceTariffa2000 are distinct short? codes. A short reaches 32767, so
        /// four digits fit.
        /// </summary>
        private short? vocetariffa;
        [CifreIntere(4)]
        public short? VoceTariffa
        {
            get { return vocetariffa; }
            set { vocetariffa = value; OnPropertyChanged("VoceTariffa"); }
        }

        /// <summary>
        /// Although its name starts with Sw, this is a byte? rather than a bool?, so it can carry
        /// values other than 0 and 1.
        /// </summary>
        private byte? swsilicosiasbestosi;
        [CifreIntere(1)]
        public byte? SwSilicosiAsbestosi
        {
            get { return swsilicosiasbestosi; }
            set { swsilicosiasbestosi = value; OnPropertyChanged("SwSilicosiAsbestosi"); }
        }

        private bool? swriduzioneartigiani;
        public bool? swRiduzioneArtigiani
        {
            get { return swriduzioneartigiani; }
            set { swriduzioneartigiani = value; OnPropertyChanged("swRiduzioneArtigiani"); }
        }

        private int? numerosocisoggettiminimale;
        [CifreIntere(2)]
        public int? NumeroSociSoggettiMinimale
        {
            get { return numerosocisoggettiminimale; }
            set { numerosocisoggettiminimale = value; OnPropertyChanged("NumeroSociSoggettiMinimale"); }
        }

        private short? vocetariffa2000;
        [CifreIntere(4)]
        public short? VoceTariffa2000
        {
            get { return vocetariffa2000; }
            set { vocetariffa2000 = value; OnPropertyChanged("VoceTariffa2000"); }
        }

        /// <summary>
        /// Non-nullable bool that defaults to false. Unlike the other members it carries no tag and
        /// no null state.
        /// </summary>
        private bool selezionato;
        public bool Selezionato
        {
            get { return selezionato; }
            set { selezionato = value; OnPropertyChanged("Selezionato"); }
        }
    }
}

/*
 * Represents a collaborator's monthly record. It inherits name, tax code, contract and contact
 * fields from UniemensdipendentiAgg. It adds company, year and month keys, a rate, a
 * DataDal–DataAl period, activity, insurance and calamity codes and the taxable amount. Every
 * setter here stores the value and then calls OnPropertyChanged with the property name.
 */
using Controlli;
using Libreria;
using System;
using System.Data.SqlTypes;

namespace Uniemens.Model
{
    public class Uniemenscollaboratori : UniemensdipendentiAgg
    {
        int id;
        Int16 idazienda;
        Int16 anno;
        Byte mese;
        Int16? aliquota;
        DateTime? datadal;
        DateTime? dataal;
        string tiporapporto;
        string codiceattivita;
        decimal? imponibile;
        string altraassicurazione;
        string codcalamita;
        
        public int Id
        {
            get
            {
                return id;
            }
            set
            {
                id = value;
                base.OnPropertyChanged("Id");
            }
        }
        /// <summary>
        /// IdAzienda, Anno and Mese are non-nullable, so a new record reads company 0, year 0 and
        /// month 0 until they are set.
        /// </summary>
        public Int16 IdAzienda
        {
            get
            {
                return idazienda;
            }
            set
            {
                idazienda = value;
                base.OnPropertyChanged("IdAzienda");
            }
        }
        [CifreIntere(4)]
        public Int16 Anno
        {
            get
            {
                return anno;
            }
            set
            {
                anno = value;
                base.OnPropertyChanged("Anno");
            }
        }
        [CifreIntere(2)]
        public byte Mese
        {
            get
            {
                return mese;
            }
            set
            {
                mese = value;
                base.OnPropertyChanged("Mese");
            }
        }
        /// <summary>
        /// A nullable short declared for four whole digits and no decimals, so a fractional rate
        /// cannot be held here.
        /// </summary>
        [CifreIntere(4)]
        public Int16? Aliquota
        {
            get
            {
                return aliquota;
            }
            set
            {
                aliquota = value;
                base.OnPropertyChanged("Aliquota");
            }
        }
        /// <summary>
        /// Both ends of the period are nullable, and nothing in this class keeps DataDal before
        /// DataAl.
        /// </summary>
        public DateTime? DataDal
        {
            get
            {
                return datadal;
            }
            set
            {
                datadal = value;
                base.OnPropertyChanged("DataDal");
            }
        }
        public DateTime? DataAl
        {
            get
            {
                return dataal;
            }
            set
            {
                dataal = value;
                base.OnPropertyChanged("DataAl");
            }
        }
        [LunghezzaMax(2)]
        public string TipoRapporto
        {
            get
            {
                return tiporapporto;
            }
            set
            {
                tiporapporto = value;
                base.OnPropertyChanged("TipoRapporto");
            }
        }
        [LunghezzaMax(2)]
        public string CodiceAttivita
        {
            get
            {
                return codiceattivita;
            }
            set
            {
                codiceattivita = value;
                base.OnPropertyChanged("CodiceAttivita");
            }
        }
        /// <summary>
        /// Has no digit attribute, unlike the amounts on Uniemensvariazioni, and a null value stays
        /// distinct from 0.
        /// </summary>
        public decimal? Imponibile
        {
            get
            {
                return imponibile;
            }
            set
            {
                imponibile = value;
                base.OnPropertyChanged("Imponibile");
            }
        }
        [LunghezzaMax(3)]
        public string AltraAssicurazione
        {
            get
            {
                return altraassicurazione;
            }
            set
            {
                altraassicurazione = value;
                base.OnPropertyChanged("AltraAssicurazione");
            }
        }
        [LunghezzaMax(2)]
        public string CodCalamita
        {
            get
            {
                return codcalamita;
            }
            set
            {
                codcalamita = value;
                base.OnPropertyChanged("CodCalamita");
            }
        }
    }
}

/*
 * Holds one week's event for either a current-month employee record or a previous-month
 * correction. IdUniemensdipendenti and IdUniemensmeseprec are both nullable, so either link can be
 * the one filled in. It stores the week number, an upper-case event code of up to three characters
 * and a crediting difference, and notifies on each set.
 */
using Controlli;
using Libreria;
using System;
using System.Data.SqlTypes;

namespace Uniemens.Model
{
    public class Uniemenssettimane : ZENRELORModel
    {
        int id;
        int? iduniemensdipendenti;
        Byte settimana;
        string codiceevento;
        Int16? differenzeaccredito;
        Int32? iduniemensmeseprec;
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
        public int? IdUniemensdipendenti
        {
            get
            {
                return iduniemensdipendenti;
            }
            set
            {
                iduniemensdipendenti = value;
                base.OnPropertyChanged("IdUniemensdipendenti");
            }
        }
        /// <summary>
        /// A non-nullable byte, so an unset week reads 0. It is declared for two whole digits.
        /// </summary>
        [CifreIntere(2)]
        public byte Settimana
        {
            get
            {
                return settimana;
            }
            set
            {
                settimana = value;
                base.OnPropertyChanged("Settimana");
            }
        }
        [LunghezzaMax(3)]
        [ToUpper(true)]
        public string CodiceEvento
        {
            get
            {
                return codiceevento;
            }
            set
            {
                codiceevento = value;
                base.OnPropertyChanged("CodiceEvento");
            }
        }
        [CifreIntere(5)]
        public Int16? DifferenzeAccredito
        {
            get
            {
                return differenzeaccredito;
            }
            set
            {
                differenzeaccredito = value;
                base.OnPropertyChanged("DifferenzeAccredito");
            }
        }
        public Int32? IdUniemensmeseprec
        {
            get
            {
                return iduniemensmeseprec;
            }
            set
            {
                iduniemensmeseprec = value;
                base.OnPropertyChanged("IdUniemensmeseprec");
            }
        }
    }
}

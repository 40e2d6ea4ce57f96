/*
 * Describes one week of an employee's wage-supplement data for a given AnnoMese: the week number,
 * event code, crediting difference and coverage type, with change notification on each setter. It
 * has the same shape as Uniemenssettimane, but adds AnnoMese and TipoCopertura and has no
 * previous-month key.
 */
using Controlli;
using Libreria;
using System;
using System.Data.SqlTypes;

namespace Uniemens.Model
{
    public class Uniemenscig : ZENRELORModel
    {
        int id;
        int? iduniemensdipendenti;
        string annomese;
        Byte settimana;
        string codiceevento;
        Int16? differenzeaccredito;
        string tipocopertura;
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
        /// Nullable, so a row can exist before it is attached to an employee record.
        /// </summary>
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
        [LunghezzaMax(7)]
        public string AnnoMese
        {
            get
            {
                return annomese;
            }
            set
            {
                annomese = value;
                base.OnPropertyChanged("AnnoMese");
            }
        }
        /// <summary>
        /// A non-nullable byte, so an unset week reads 0 rather than null.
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
        [LunghezzaMax(1)]
        public string TipoCopertura
        {
            get
            {
                return tipocopertura;
            }
            set
            {
                tipocopertura = value;
                base.OnPropertyChanged("TipoCopertura");
            }
        }
    }
}

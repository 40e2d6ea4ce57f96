/*
 * Models one item record with a code, a description, a nullable flag, an optional
 * IdCespitiRaccordi and a collection of Cespiticoefficienti rows. Setters notify by property name
 * through ZENRELORModel. The IDataErrorInfo indexer requires Codice and Descrizione. It inspects
 * neither the flag, the link nor the coefficient list.
 */
using Libreria;
using System;
using System.Collections.ObjectModel;
using System.ComponentModel;

namespace Primanota.Model
{
    public class Cespitivoci : ZENRELORModel, IDataErrorInfo
    {
        private int id;
        private string codice;
        private string descrizione;
        private bool? riduzione502008;
        private int? idcespitiraccordi;
        /// <summary>
        /// Null until assigned from outside; its property is declared after the indexer.
        /// </summary>
        private ObservableCollection<Cespiticoefficienti> listacoefficienti;
        public int Id { get { return id; } set { id = value; OnPropertyChanged("Id"); } }
        [LunghezzaMax(10)]
        public string Codice { get { return codice; } set { codice = value; OnPropertyChanged("Codice"); } }
        [LunghezzaMax(200)]
        public string Descrizione { get { return descrizione; } set { descrizione = value; OnPropertyChanged("Descrizione"); } }
        /// <summary>
        /// Nullable, so it has three states: null, true and false.
        /// </summary>
        public bool? Riduzione502008 { get { return riduzione502008; } set { riduzione502008 = value; OnPropertyChanged("Riduzione502008"); } }
        /// <summary>
        /// int?, so a record can exist without this link; validation ignores it.
        /// </summary>
        public int? IdCespitiRaccordi { get { return idcespitiraccordi; } set { idcespitiraccordi = value; OnPropertyChanged("IdCespitiRaccordi"); } }

        public string Error => null;
        public string this[string columnName]
        {
            get
            {
                // Resets IsValid and then runs both checks whatever columnName is, so the flag
                // covers the whole record.
                IsValid = true;
                string errore = "Campo obbligatorio";
                string msg = null;
                // Only null and "" fail; a code of spaces passes.
                if (String.IsNullOrEmpty(Codice))
                {
                    IsValid = false;
                    if (columnName == "Codice") { msg = errore; }
                }
                if (String.IsNullOrEmpty(Descrizione))
                {
                    IsValid = false;
                    if (columnName == "Descrizione") { msg = errore; }
                }
                return msg;
            }
        }
        /// <summary>
        /// Replacing the collection raises one notification for ListaCoefficienti. Changes inside
        /// the collection are reported only by the collection itself.
        /// </summary>
        public ObservableCollection<Cespiticoefficienti> ListaCoefficienti { get { return listacoefficienti; } set { listacoefficienti = value; OnPropertyChanged("ListaCoefficienti"); } }
    }
}

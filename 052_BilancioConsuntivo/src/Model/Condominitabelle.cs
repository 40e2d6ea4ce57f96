/*
 * Holds one allocation table of a company and the staircase entries linked to it. It validates
 * through IDataErrorInfo in the same way as the staircase model, and it also treats the
 * thousandths total as a required field. Every setter raises a change notice through the inherited
 * OnPropertyChanged.
 */
using Libreria;
using System.Collections.ObjectModel;
using System.ComponentModel;

namespace BilancioConsuntivo.Model;


/// <summary>
/// An allocation table of a company, with bridator total thousandths and the staircases it covers.
/// </summary>
public class Condominitabelle : ZENRELORModel, IDataErrorInfo
{
    int id;
    public int Id
    {
        get { return id; }
        set
        {
            id = value;
            base.OnPropertyChanged("Id");
        }
    }

    short idazienda;
    public short IdAzienda
    {
        get { return idazienda; }
        set
        {
            idazienda = value;
            base.OnPropertyChanged("IdAzienda");
        }
    }

    string codice;
    [LunghezzaMax(3)]
    public string Codice
    {
        get => codice;
        set
        {
            codice = value;
            base.OnPropertyChanged("Codice");
        }
    }

    string descrizione;
    [LunghezzaMax(30)]
    public string Descrizione
    {
        get => descrizione;
        set
        {
            descrizione = value;
            base.OnPropertyChanged("Descrizione");
        }
    }

    decimal totalemillesimi;
    [CifreIntere(4)]
    [CifreDecimali(3)]
    public decimal TotaleMillesimi
    {
        get => totalemillesimi;
        set
        {
            totalemillesimi = value;
            base.OnPropertyChanged("TotaleMillesimi");
        }
    }

    int? idquotariparto;
    public int? IdQuotaRiparto
    {
        get => idquotariparto;
        set
        {
            idquotariparto = value;
            base.OnPropertyChanged("IdQuotaRiparto");
        }
    }

    public string Error => null;

    /// <summary>
    /// Runs every check on each call and recomputes IsValid from scratch, so IsValid covers all
    /// four required fields. The returned string is "Campo obbligatorio" only when the asked column
    /// is one that failed; any other column gets null, even when the object is invalid.
    /// </summary>
    public string this[string columnName]
    {
        get
        {
            string messaggiotrovato = "Campo obbligatorio";
            base.IsValid = true;

            string ss = null;
            if (this.IdAzienda == 0)
            {
                base.IsValid = false;
                if (columnName == "IdAzienda")
                    ss = messaggiotrovato;
            }

            if (string.IsNullOrEmpty(this.Codice))
            {
                base.IsValid = false;
                if (columnName == "Codice")
                    ss = messaggiotrovato;
            }

            if (string.IsNullOrEmpty(this.Descrizione))
            {
                base.IsValid = false;
                if (columnName == "Descrizione")
                    ss = messaggiotrovato;
            }

            // Only an exact zero fails this check. A value such as 1000.000 passes, and so does a
            // negative one. IdQuotaRiparto is optional and is not checked.
            if (this.TotaleMillesimi == 0)
            {
                base.IsValid = false;
                if (columnName == "TotaleMillesimi")
                    ss = messaggiotrovato;
            }
            return ss;
        }
    }

    /// <summary>
    /// Staircase entries attached to this table, kept separate from the company-wide ListaScale on
    /// Aziende.
    /// </summary>
    ObservableCollection<Condominitabellescale> listascale;
    public ObservableCollection<Condominitabellescale> ListaScale
    {
        get { return listascale; }
        set
        {
            listascale = value;
            base.OnPropertyChanged("ListaScale");
        }
    }

    /// <summary>
    /// Starts with an empty collection, so code can add entries before anything is assigned.
    /// </summary>
    public Condominitabelle()
    {
        this.ListaScale = new ObservableCollection<Condominitabellescale>();
    }
}

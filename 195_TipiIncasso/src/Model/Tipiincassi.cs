/*
 * Holds one payment-collection type as a bindable record: each setter stores its value and raises
 * a change notification with the property name, and the indexer reports validation for data-bound
 * columns. Validation writes the inherited IsValid flag, which the view model reads to enable
 * saving, so IsValid reflects the latest indexer call. Selezionato is not a stored field but a UI
 * tick used when choosing records to merge.
 */
using Libreria;
using Libreria.GestioneTabelle;
using System;
using System.ComponentModel;
using System.Windows.Controls;

namespace TipiIncasso.Model;

public class Tipiincassi : ZENRELORModel, IDataErrorInfo
{
    #region Variabili e Proprieta

    private Int32 id;
    public Int32 Id
    {
        get { return id; }
        set
        {
            id = value;

            OnPropertyChanged("Id");
        }
    }
    private string descrizione;
    [LunghezzaMax(40)]
    public string Descrizione
    {
        get { return descrizione; }
        set
        {
            descrizione = value;

            OnPropertyChanged("Descrizione");
        }
    }

    private byte? tipocbi;
    public byte? TipoCBI
    {
        get { return tipocbi; }
        set
        {
            tipocbi = value;

            OnPropertyChanged("TipoCBI");
        }
    }

    private bool? swcoordintecedolino;
    public bool? swCoordinteCedolino
    {
        get { return swcoordintecedolino; }
        set
        {
            swcoordintecedolino = value;

            OnPropertyChanged("swCoordinteCedolino");
        }
    }

    private int? sottocontocontabile;
    public int? SottocontoContabile
    {
        get { return sottocontocontabile; }
        set
        {
            sottocontocontabile = value;

            OnPropertyChanged("SottocontoContabile");
        }
    }

    private bool? swcontanti;
    public bool? swContanti
    {
        get { return swcontanti; }
        set
        {
            swcontanti = value;

            OnPropertyChanged("swContanti");
        }
    }


    private Nullable<int> pagamentoregistratorecassa;
    [CifreIntere(2)]
    public Nullable<int> PagamentoRegistratoreCassa
    {
        get { return pagamentoregistratorecassa; }
        set
        {
            pagamentoregistratorecassa = value;
            OnPropertyChanged("PagamentoRegistratoreCassa");
        }
    }

    public string Error
    {
        // Null means no object-level error, so every check goes through the indexer below.
        get { return null; }
    }

    /// <summary>
    /// Each call, whatever the column, recomputes IsValid from Descrizione alone: a null or empty
    /// description clears it, but the message is returned only when the column asked for is
    /// Descrizione, so other fields never show an error.
    /// </summary>
    public string this[string columnName]
    {
        get
        {
            IsValid = true;

            string errorMessage = "Campo obbligatorio";

            string result = null;

            if (String.IsNullOrEmpty(Descrizione))
            {
                IsValid = false;

                if (columnName == "Descrizione")
                    result = errorMessage;
            }

            return result;
        }
    }

    /// <summary>
    /// Ticked in the merge dialog on copies of the records; TipiIncassoVVM.Accorpa then merges
    /// every ticked record into the current one.
    /// </summary>
    private bool selezionato = false;
    public bool Selezionato
    {
        get { return selezionato; }
        set
        {
            selezionato = value;
            OnPropertyChanged("Selezionato");
        }
    }

    #endregion
}

/*
 * Option set whose notifying setters pass the property name as a string literal, so renaming a
 * property means updating its string too. The three Tabelle properties are plain auto-properties
 * with no notification.
 */
namespace ListaNetti.Model;

using Libreria;
using Libreria.GestioneTabelle;
using System;

public class ListaNettiUC:ZENRELORModel
{        
    public Tabelle TipoPagamento { get; set; }
    public Tabelle TipoStampa { get; set; }
    public Tabelle OrdineStampa { get; set; }

    DateTime datavaluta;
    /// <summary>
    /// With no initializer it starts at default(DateTime) until assigned.
    /// </summary>
    public DateTime DataValuta
    {
        get { return datavaluta; }
        set { datavaluta = value; OnPropertyChanged("DataValuta"); }
    }
    Conticorrenti iban;
    /// <summary>
    /// Holds a whole Conticorrenti object, not an IBAN string.
    /// </summary>
    public Conticorrenti Iban
    {
        get { return iban; }
        set { iban = value; OnPropertyChanged("Iban"); }
    }

    bool swraggruppaanagrafica;
    public bool swRaggruppaAnagrafica
    {
        get { return swraggruppaanagrafica; }
        set { swraggruppaanagrafica = value; OnPropertyChanged("swRaggruppaAnagrafica"); }
    }    

    bool swstampadatanascita;
    public bool swStampaDataNascita
    {
        get { return swstampadatanascita; }
        set { swstampadatanascita = value; OnPropertyChanged("swStampaDataNascita"); }
    }

    /// <summary>
    /// swCodificaSepa and swCodifica0401 are independent bools; nothing here keeps them mutually
    /// exclusive.
    /// </summary>
    bool swcodificasepa;
    public bool swCodificaSepa
    {
        get { return swcodificasepa; }
        set { swcodificasepa = value; OnPropertyChanged("swCodificaSepa"); }
    }
    bool swcodifica0401;
    public bool swCodifica0401
    {
        get { return swcodifica0401; }
        set { swcodifica0401 = value; OnPropertyChanged("swCodifica0401"); }
    }

    bool swmarcapagati;
    public bool swMarcaPagati
    {
        get { return swmarcapagati; }
        set { swmarcapagati = value; OnPropertyChanged("swMarcaPagati"); }
    }
    /// <summary>
    /// The only flag initialized to true; every other sw flag here starts false.
    /// </summary>
    bool swescludipagati = true;
    public bool swEscludiPagati
    {
        get { return swescludipagati; }
        set { swescludipagati = value; OnPropertyChanged("swEscludiPagati"); }
    }        
}

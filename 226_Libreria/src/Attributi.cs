/*
 * Attributes that attach formatting and validation hints to model properties and fields: maximum
 * length, integer and decimal digit counts, zero padding and upper-casing, plus a class order
 * number. None of them overrides any validation method; each only stores the value given to its
 * constructor, so its effect lies with the code that reads it through reflection.
 */
using System;
using System.ComponentModel.DataAnnotations;
using Libreria.Model;

namespace Libreria
{
    [AttributeUsage(AttributeTargets.Property | AttributeTargets.Field, AllowMultiple = false)]
    public class LunghezzaMax:ValidationAttribute
    {
        public int Lunghezza { get; set; }
        public LunghezzaMax(int lungmax)
        {
            Lunghezza = lungmax;
        }
    }
    [AttributeUsage(AttributeTargets.Property | AttributeTargets.Field, AllowMultiple = false)]
    public class CifreIntere : ValidationAttribute 
    {
        public int NumeroCifre { get; set; }
        public CifreIntere(int numcifre)
        {
            NumeroCifre = numcifre;
        }
    }
    [AttributeUsage(AttributeTargets.Property | AttributeTargets.Field, AllowMultiple = false)]
    public class CifreDecimali : ValidationAttribute 
    {
        public int NumeroCifreDecimali { get; set; }
        public CifreDecimali(int numcifredec)
        {
            NumeroCifreDecimali = numcifredec;
        }
    }
    [AttributeUsage(AttributeTargets.Property | AttributeTargets.Field, AllowMultiple = false)]
    public class RiempiConZeri : ValidationAttribute 
    {
        public bool Valore { get; set; }
        public RiempiConZeri(bool riempi)
        {
            Valore = riempi;
        }
    }
    [AttributeUsage(AttributeTargets.Property | AttributeTargets.Field, AllowMultiple = false)]
    public class ToUpper : ValidationAttribute
    {
        public bool Valore { get; set; }
        public ToUpper(bool maiusc)
        {
            Valore = maiusc;
        }
    }
    /// <summary>
    /// Has no AttributeUsage, so it can go on any target; Valore has no constructor parameter and
    /// is set as a named argument, e.g. [OrdineClasse(Valore = 2)].
    /// </summary>
    public class OrdineClasse : Attribute
    {
        public int Valore { get; set; }
    }
}

/*
 * Serializable base class for data models. It raises PropertyChanged for bindings, carries IsValid
 * and IsDuplicate flags that NotMapped keeps out of the database mapping, and gives a shallow copy
 * through Clone.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Windows;
using Libreria.Model;
using System.Runtime.CompilerServices;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria
{
    [Serializable]
    public class ZENRELORModel : INotifyPropertyChanged, ICloneable
    {
        [field: NonSerialized]
        public event PropertyChangedEventHandler PropertyChanged = (a, b) => { };

        private bool isvalid = true;
        [NotMapped]
        public bool IsValid
        {
            get { return isvalid; }
            set
            {
                isvalid = value;
                OnPropertyChanged("IsValid");
            }
        }
        private bool isduplicate = false;
        [NotMapped]
        public bool IsDuplicate
        {
            get { return isduplicate; }
            set
            {
                isduplicate = value;
                OnPropertyChanged("IsDuplicate");
            }
        }
        public void OnPropertyChanged([CallerMemberName] string propertyName = null)
        {
            if (PropertyChanged != null)
                PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
        }
        public void OnPropertyChanged(string propertyName, object valoreprecedente, object nuovovalore)
        {
            // Compares with the object != operator, which is by reference, so two separately boxed
            // equal values still raise the event.
            if (PropertyChanged != null)
                if (valoreprecedente != nuovovalore)
                    PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
        }

        protected bool SetField<T>(ref T field, T value, string propertyName)
        {
            // Returns false and raises nothing when the value is unchanged under the type's
            // default equality.
            if (EqualityComparer<T>.Default.Equals(field, value))
                return false;
            field = value;
            OnPropertyChanged(propertyName);
            return true;
        }
        public object Clone()
        {
            // Shallow copy: reference fields, including the event's handler list, are shared with
            // the original.
            return this.MemberwiseClone();
        }
    }
}

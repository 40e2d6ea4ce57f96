using System;
using System.CodeDom.Compiler;
using System.ComponentModel;
using System.Diagnostics;
using System.Xml.Serialization;

namespace LibreriaWS.WSSiteMinder
{
    [Serializable]
    [GeneratedCode("System.Xml", "4.8.9032.0")]
    [DebuggerStepThrough]
    [DesignerCategory("code")]
    [XmlType(Namespace = "http://www.opentravel.org/OTA/2003/05")]
    public class EmployeeInfoType : INotifyPropertyChanged
    {
        private string employeeIdField;

        private string employeeLevelField;

        private string employeeTitleField;

        private string employeeStatusField;

        private string valueField;

        [XmlAttribute]
        public string EmployeeId
        {
            get
            {
                return employeeIdField;
            }
            set
            {
                employeeIdField = value;
                RaisePropertyChanged("EmployeeId");
            }
        }

        [XmlAttribute]
        public string EmployeeLevel
        {
            get
            {
                return employeeLevelField;
            }
            set
            {
                employeeLevelField = value;
                RaisePropertyChanged("EmployeeLevel");
            }
        }

        [XmlAttribute]
        public string EmployeeTitle
        {
            get
            {
                return employeeTitleField;
            }
            set
            {
                employeeTitleField = value;
                RaisePropertyChanged("EmployeeTitle");
            }
        }

        [XmlAttribute]
        public string EmployeeStatus
        {
            get
            {
                return employeeStatusField;
            }
            set
            {
                employeeStatusField = value;
                RaisePropertyChanged("EmployeeStatus");
            }
        }

        [XmlText]
        public string Value
        {
            get
            {
                return valueField;
            }
            set
            {
                valueField = value;
                RaisePropertyChanged("Value");
            }
        }

        public event PropertyChangedEventHandler PropertyChanged;

        protected void RaisePropertyChanged(string propertyName)
        {
            PropertyChangedEventHandler propertyChanged = this.PropertyChanged;
            if (propertyChanged != null)
            {
                propertyChanged(this, new PropertyChangedEventArgs(propertyName));
            }
        }
    }
}

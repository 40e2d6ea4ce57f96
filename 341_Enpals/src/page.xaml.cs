using Enpals.VVModel;
using System.Data.Common;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Media.Animation;

namespace Enpals

{
    public partial class Page1 : Page
    {
        /// <summary>
        /// The page owns this view model; it is built once here and handed to the user control
        /// below.
        /// </summary>
        EnpalsVVM model = null;
        public Page1()
        {
            InitializeComponent();
            var provider = new DataAccess.EnpalsProvider();
            model = new EnpalsVVM(provider);
            // The control loads data in bridator own constructor, so the grid receives an already
            // filled view.
            UCEnpals ucenpals = new UCEnpals(model);
            zenrelorGrid1.Children.Add(ucenpals);
        }
    }
}

using HouseKeeping.Model;
using System.Windows;
using System.Windows.Controls;

namespace HouseKeeping.VVModel
{
    public class HouseKeepingDataTemplateSelector : DataTemplateSelector
    {
        /// <summary>
        /// Separator rows get HKSeparatorTemplate and other rows get HKTemplate. Both are looked up
        /// from the container's resources upward. A null container or an item that is not a
        /// Housekeeping gets null, so WPF falls back to bridator default template.
        /// </summary>
        public override DataTemplate SelectTemplate(object item, DependencyObject container)
        {
            var element = container as FrameworkElement;

            if (element != null && item != null && item is HouseKeeping.Model.Housekeeping)
            {
                Housekeeping task = item as Housekeeping;

                if (task.swSepara)
                    return element.FindResource("HKSeparatorTemplate") as DataTemplate;
                else
                    return element.FindResource("HKTemplate") as DataTemplate;
            }

            return null;
        }
    }

}

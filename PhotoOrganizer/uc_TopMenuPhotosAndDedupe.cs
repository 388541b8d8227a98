using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

namespace Organizer
{
    /// <summary>
    /// A heading of the Photos side menu ("By Date", "By Place", "By Custom"). A click opens its
    /// list of entries under it, or closes it when open; the By Custom heading also has a "+" that
    /// opens the custom view dialog.
    /// </summary>
    public class uc_TopMenuPhotosAndDedupe : UserControl
    {
        private readonly string view;
        private readonly string menu;
        private readonly MainWindow mainFrm;

        public uc_TopMenuPhotosAndDedupe(string viewName, string menuName, MainWindow mainLoc)
        {
            view = viewName;
            menu = menuName;
            mainFrm = mainLoc;

            DockPanel row = new DockPanel { Background = System.Windows.Media.Brushes.White, Cursor = Cursors.Hand };
            if (view.ToUpper() == "BY CUSTOM")
            {
                Button add = new Button { Content = "+", Width = 24, Margin = new Thickness(2), ToolTip = "Create a custom view" };
                add.Click += add_Click;
                DockPanel.SetDock(add, Dock.Right);
                row.Children.Add(add);
            }
            Image arrow = ArrowIcon();
            if (arrow != null)
            {
                // The arrow is one shared image, shown once there are entries; it moves to the newest heading.
                Panel oldParent = arrow.Parent as Panel;
                if (oldParent != null)
                    oldParent.Children.Remove(arrow);
                arrow.Width = 12;
                DockPanel.SetDock(arrow, Dock.Right);
                row.Children.Add(arrow);
            }
            row.Children.Add(new Label { Content = view, FontWeight = FontWeights.Bold, VerticalAlignment = VerticalAlignment.Center });
            row.MouseLeftButtonDown += row_MouseLeftButtonDown;
            Content = row;
        }

        private Image ArrowIcon()
        {
            switch (view.ToUpper())
            {
                case "BY DATE": return StatsConst.temp_arrowIcon_date;
                case "BY PLACE": return StatsConst.temp_arrowIcon_place;
                case "BY CUSTOM": return StatsConst.temp_arrowIcon_custom;
                default: return null;
            }
        }

        private WrapPanel Entries()
        {
            switch (view.ToUpper())
            {
                case "BY DATE": return StatsConst.dynamicWrapPanel_dateView;
                case "BY PLACE": return StatsConst.dynamicWrapPanel_placeView;
                default: return StatsConst.dynamicWrapPanel_customView;
            }
        }

        private void row_MouseLeftButtonDown(object sender, MouseButtonEventArgs e)
        {
            if (StatsConst.stkpnl_AllPhotoControls.Children.Contains(Entries()))
                mainFrm.ShowControl_photoMenu_Test(view, "close");
            else
                OpenEntries();
        }

        private void OpenEntries()
        {
            // Custom views are read afresh, so one made in the dialog is listed at once.
            if (view.ToUpper() == "BY CUSTOM")
                mainFrm.OpenCustom_SideMenu();
            mainFrm.ShowControl_photoMenu_Test(view, "open");
        }

        private void add_Click(object sender, RoutedEventArgs e)
        {
            custom dialog = new custom(view, menu, mainFrm);
            dialog.Owner = mainFrm;
            dialog.ShowDialog();
            if (!StatsConst.closedByCrossButton)
                OpenEntries();
        }
    }
}

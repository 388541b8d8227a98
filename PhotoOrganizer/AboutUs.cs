/*
 * Builds a small fixed-size dialog entirely in code: a title line, a version line made from the
 * installVersion and buildVersion app settings, and one OK button that closes the window.
 */
using System.Configuration;
using System.Windows;
using System.Windows.Controls;

namespace Organizer
{
    /// <summary>The tray menu's "About Us" box: the program's name and the version in App.config.</summary>
    public class AboutUs : Window
    {
        public AboutUs()
        {
            Title = "About Organizer";
            SizeToContent = SizeToContent.WidthAndHeight;
            ResizeMode = ResizeMode.NoResize;
            WindowStartupLocation = WindowStartupLocation.CenterScreen;

            StackPanel panel = new StackPanel { Margin = new Thickness(20) };
            panel.Children.Add(new TextBlock { Text = "Organizer", FontSize = 20 });
            // A missing setting is null, and null concatenates as empty text, so the line reads
            // "Version  (build )" instead of failing.
            panel.Children.Add(new TextBlock
            {
                Text = "Version " + ConfigurationManager.AppSettings["installVersion"] + " (build " + ConfigurationManager.AppSettings["buildVersion"] + ")",
                Margin = new Thickness(0, 8, 0, 12)
            });
            // IsDefault and IsCancel together make both Enter and Escape press OK.
            Button ok = new Button { Content = "OK", Width = 80, IsDefault = true, IsCancel = true };
            ok.Click += (s, e) => Close();
            panel.Children.Add(ok);
            Content = panel;
        }
    }
}

// Stand-in for Awesomium's WPF WebControl (Awesomium.Windows.Controls) and its FrameEventArgs
// (Awesomium.Core): a control over the framework's WebBrowser that navigates to Source and raises
// LoadingFrameComplete with the address of each page that has finished loading.
using System;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Markup;

[assembly: XmlnsDefinition("http://schemas.awesomium.com/winfx", "Awesomium.Windows.Controls")]

namespace Awesomium.Core
{
    public class FrameEventArgs : EventArgs
    {
        public FrameEventArgs(Uri url) { Url = url; }
        public Uri Url { get; private set; }
    }

    public delegate void FrameEventHandler(object sender, FrameEventArgs e);
}

namespace Awesomium.Windows.Controls
{
    public class WebControl : ContentControl
    {
        private readonly WebBrowser browser = new WebBrowser();

        public event Awesomium.Core.FrameEventHandler LoadingFrameComplete;

        public WebControl()
        {
            Content = browser;
            browser.LoadCompleted += (s, e) =>
            {
                if (LoadingFrameComplete != null && e.Uri != null)
                    LoadingFrameComplete(this, new Awesomium.Core.FrameEventArgs(e.Uri));
            };
        }

        public Uri Source
        {
            get { return browser.Source; }
            set { browser.Source = value; }
        }
    }
}

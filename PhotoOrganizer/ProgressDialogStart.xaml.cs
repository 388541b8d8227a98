/*
 * Shows the current clock time in lblTime and refreshes it once a second through a
 * DispatcherTimer. The timer ticks on the UI thread, so the label can be set directly.
 */
using System;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Threading;

namespace Organizer
{
    /// <summary>
    /// Interaction logic for Start.xaml
    /// </summary>
    public partial class Start : Window
    {
        public Start()
        {
            InitializeComponent();
            // The first tick comes one second after start, so lblTime keeps its XAML value until
            // then.
            DispatcherTimer timer = new DispatcherTimer();
            timer.Interval = new TimeSpan(0, 0, 1);          
            timer.Tick += timer_Tick;
            timer.Start();
        }
       
        private void timer_Tick(object sender, EventArgs e)
        {
            // Three-digit milliseconds show how far each tick lands from the whole second.
            lblTime.Content = DateTime.Now.ToString("HH:mm:ss.fff");
        }
    }
   }

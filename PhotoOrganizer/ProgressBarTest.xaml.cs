/*
 * Runs a counter on a background worker and shows its progress in pbStatus. The worker starts from
 * the constructor, reports 0 through 99 at about ten steps a second, and takes about ten seconds.
 */
using System.ComponentModel;
using System.Windows;
using System.Windows.Controls;
using System.Threading;
using System.ComponentModel;

namespace Organizer
{
    /// <summary>
    /// Interaction logic for ProgressBarTest.xaml
    /// </summary>
    public partial class ProgressBarTest : Window
    {
        

        public ProgressBarTest()
        {
            InitializeComponent();
            

            BackgroundWorker bg = new BackgroundWorker();
            bg.WorkerReportsProgress = true;
            bg.DoWork += new DoWorkEventHandler(worker_DoWork);
            bg.ProgressChanged += new ProgressChangedEventHandler(worker_ProgressChanged);
            bg.RunWorkerAsync();
        }
        
        private void worker_DoWork(object sender, DoWorkEventArgs e)
        {
            // Each ReportProgress hands the value to worker_ProgressChanged. That handler runs on
            // the thread that started the worker, here the UI thread, so it can set the bar.
            for (int i = 0; i < 100; i++)
            {                
                (sender as BackgroundWorker).ReportProgress(i);
                Thread.Sleep(100);
            }
        }
        private void worker_ProgressChanged(object sender, ProgressChangedEventArgs e)
        {
            pbStatus.Value = e.ProgressPercentage;
            
        }
    }
}

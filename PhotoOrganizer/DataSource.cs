/*
 * Holds the state of a selection control for data binding. Animals exposes the shared city list
 * from StatsConst and SelectedAnimal holds one choice. SelectedAnimals is a collection created on
 * first read; each change to it recomputes SelectedAnimalsText and raises change notifications.
 * Listeners learn of every update only through PropertyChanged.
 */
using System.Collections.Generic;
using System.Text;
using System.ComponentModel;
using System.Collections.ObjectModel;



namespace Organizer
{
   internal class DataSource : INotifyPropertyChanged
   {


      public enum ExposureMode
      {
          Manual, NormalProgram, AperturePriority, ShutterPriority, LowSpeedMode, HighSpeedMode, PortraitMode, LandscapeMode, Unknown
      }
      public event PropertyChangedEventHandler PropertyChanged;
      /// <summary>
      /// With no subscribers attached, raising the event does nothing.
      /// </summary>
      private void OnPropertyChanged(string propertyName)
      {
         if (PropertyChanged != null)
            PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
      }

      public ObservableCollection<string> _animals = new ObservableCollection<string>();
      public ObservableCollection<string> Animals
      {
         // Every get returns StatsConst.list_ofCity, so bindings see that shared collection and
         // not the _animals field.
         get
         {
             var list = StatsConst.list_ofCity;
             return list;
         }
      }

      private string _selectedAnimal = "Cat";
      public string SelectedAnimal
      {
          
         get { return _selectedAnimal; }
         set { _selectedAnimal = value; OnPropertyChanged("SelectedAnimal"); }
      }

      private ObservableCollection<string> _selectedAnimals;
      public ObservableCollection<string> SelectedAnimals
      {
         get
         {
             // The first read creates the collection with one placeholder entry and attaches the
             // handler, so later adds and removes keep SelectedAnimalsText in step.
             if (_selectedAnimals == null)
             {
                 _selectedAnimals = new ObservableCollection<string>() {"Select City"};

                 SelectedAnimalsText = WriteSelectedAnimalsString(_selectedAnimals);
                 _selectedAnimals.CollectionChanged += (s, e) =>
                 {
                     SelectedAnimalsText = WriteSelectedAnimalsString(_selectedAnimals);
                     OnPropertyChanged("SelectedAnimals");
                 };
             }
             return _selectedAnimals;
         }
         // Stores the collection as given; the change handler is attached only to the collection
         // the getter creates.
         set { _selectedAnimals = value; }

      }

      private string _selectedAnimalsText;
      public string SelectedAnimalsText
      {
         get { return _selectedAnimalsText; }
         set { _selectedAnimalsText = value;  OnPropertyChanged("SelectedAnimalsText"); }
      }

      /// <summary>
      /// Returns only the first entry, or an empty string for an empty list. For example, a list
      /// holding "Select City" and then "Paris" yields "Select City".
      /// </summary>
      private static string WriteSelectedAnimalsString(IList<string> list)
      {
         if (list.Count == 0)
            return string.Empty;
         else
         {
            var sb = new StringBuilder(list[0]);
            return sb.ToString();
         }
      }
   }
}

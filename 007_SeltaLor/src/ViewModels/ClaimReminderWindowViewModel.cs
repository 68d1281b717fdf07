/*
 * Builds the reminder window's list of offices for a review month, marking each as sent or not
 * from a per-office progress query. The view binds OfficeStatuses, DoNotRemindAgain and
 * CloseWindow, and OkCommand sets CloseWindow to signal that the window should close.
 */
namespace SeltaLor.ViewModels
{
    using System;
    using System.Collections.Generic;
    using System.Linq;
    using SeltaLor.Infrastructure;
    using SeltaLor.ViewModels.Services;
    using DalveRia.Json;
    using System.Windows.Input;

    public class ClaimReminderWindowViewModel : ContainerViewModelBase
    {
        private readonly BatchedObservableCollection<OfficeStatus> officeStatuses;

        private bool doNotRemindAgain;

        private bool closeWindow;

        public ClaimReminderWindowViewModel(DateTime reviewMonth)
        {
            this.officeStatuses = new BatchedObservableCollection<OfficeStatus>();
            // The whole list is loaded in the constructor, so every network query finishes before
            // the view model is usable.
            this.officeStatuses.AddRange(this.GetOffices(reviewMonth));

            this.OkCommand = new RelayCommand(this.ProcessOk);
        }

        public BatchedObservableCollection<OfficeStatus> OfficeStatuses
        {
            get { return this.officeStatuses; }
        }

        public bool DoNotRemindAgain
        {
            get { return this.doNotRemindAgain; }
            set { this.SetAndRaisePropertyChanged(ref this.doNotRemindAgain, value); }
        }

        public bool CloseWindow
        {
            get { return this.closeWindow; }
            set { this.SetAndRaisePropertyChanged(ref this.closeWindow, value); }
        }

        public ICommand OkCommand { get; set; }

        /// <summary>
        /// This runs from the base-typed constructor, so an override executes before any derived
        /// constructor body and cannot rely on fields that body sets.
        /// </summary>
        protected virtual List<OfficeStatus> GetOffices(DateTime reviewMonth)
        {
            var offices = new List<OfficeStatus>();

            foreach (var office in this.Session.Offices)
            {
                // One request is made per session office, one after another, with the month sent
                // as a four-digit year followed by a two-digit month.
                var post = new DalveRia.Transmission.ProgressPost();
                var parameter = new ProgressOfficeListsParameter(this.Session.User.AccessToken, office.Id)
                {
                    shinsashori_nengetsu = reviewMonth.ToString("yyyyMM")
                };
                var result = post.GetOfficeLists(parameter).FirstOrDefault();

                var officeStatus = new OfficeStatus { Office = office };
                // An office counts as sent when the first returned row has a positive total count
                // or total amount; an empty result leaves it unsent.
                officeStatus.IsSent = result != null && (result.soshin_kensu_total > 0 || result.soshin_kingaku_total > 0);
                offices.Add(officeStatus);
            }

            return offices;
        }

        protected void ProcessOk()
        {
            // Closing happens only through this flag; DoNotRemindAgain is just stored here for
            // other code to read.
            this.CloseWindow = true;
        }

        public class OfficeStatus
        {
            public Office Office { get; set; }

            public bool IsSent { get; set; }
        }
    }
}

// Stand-in for DevExpress (DevExpress.XtraBars.ToastNotifications): a notification shown as a
// small window in the corner of the screen that closes by itself.
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;

namespace DevExpress.XtraBars.ToastNotifications
{
    /// <summary>
    /// Template is ignored here: ShowNotification lays out every template the same way, as a header
    /// line, a body line and an optional second body line beside the logo. In DevExpress the
    /// template decides the toast's layout.
    /// </summary>
    public enum ToastNotificationTemplate { Text01, Text02, Text03, Text04, ImageAndText01, ImageAndText02, ImageAndText03, ImageAndText04, Generic }
    public enum ToastNotificationDuration { Default, Long }

    public interface IToastNotificationProperties
    {
        object ID { get; set; }
        Image AppLogoImage { get; set; }
        string Header { get; set; }
        string Body { get; set; }
        string Body2 { get; set; }
        ToastNotificationTemplate Template { get; set; }
    }

    public class ToastNotification : IToastNotificationProperties
    {
        public ToastNotification() { }
        public ToastNotification(object id, Image image, string header, string body, string body2, ToastNotificationTemplate template)
        { ID = id; AppLogoImage = image; Header = header; Body = body; Body2 = body2; Template = template; }
        public object ID { get; set; }
        public Image AppLogoImage { get; set; }
        public Image Image { get; set; }
        public string Header { get; set; }
        public string Body { get; set; }
        public string Body2 { get; set; }
        public ToastNotificationTemplate Template { get; set; }
        public ToastNotificationDuration Duration { get; set; }
    }

    public class ToastNotificationEventArgs : EventArgs
    {
        public ToastNotificationEventArgs(object id) { NotificationID = id; }
        public object NotificationID { get; }
    }
    public delegate void ToastNotificationEventHandler(object sender, ToastNotificationEventArgs e);

    public class ToastNotificationCollection : List<IToastNotificationProperties>
    {
        public new void AddRange(IEnumerable<IToastNotificationProperties> items) => base.AddRange(items);
    }

    /// <summary>Shows notifications as small top-most windows at the bottom right of the screen.</summary>
    public class ToastNotificationsManager : Component, ISupportInitialize
    {
        public ToastNotificationsManager() { }
        public ToastNotificationsManager(IContainer container) { container?.Add(this); }
        public string ApplicationId { get; set; }
        public string ApplicationName { get; set; }
        public string CreateApplicationShortcut { get; set; }
        public ToastNotificationCollection Notifications { get; } = new ToastNotificationCollection();
        public event ToastNotificationEventHandler Activated;
        public event ToastNotificationEventHandler UserCancelled;
        public event ToastNotificationEventHandler TimedOut;

        public void BeginInit() { }
        public void EndInit() { }

        /// <summary>
        /// Unlike DevExpress, which hands the toast to the Windows notification system, this stub
        /// opens a plain top-most form at the bottom right of the primary screen. Duration and
        /// Image are ignored, and every toast times out after 7 seconds.
        /// </summary>
        public void ShowNotification(object idOrNotification)
        {
            var n = idOrNotification as IToastNotificationProperties ?? Notifications.FirstOrDefault(x => Equals(x.ID, idOrNotification));
            if (n == null) return;
            var form = new Form
            {
                FormBorderStyle = FormBorderStyle.FixedToolWindow, ShowInTaskbar = false, TopMost = true, StartPosition = FormStartPosition.Manual,
                Size = new Size(360, 110), Text = ApplicationName ?? "", RightToLeft = RightToLeft.Inherit
            };
            var pic = new PictureBox { Image = n.AppLogoImage, SizeMode = PictureBoxSizeMode.Zoom, Dock = DockStyle.Left, Width = n.AppLogoImage != null ? 64 : 0 };
            var text = new Label { Dock = DockStyle.Fill, Text = (n.Header ?? "") + Environment.NewLine + (n.Body ?? "") + (string.IsNullOrEmpty(n.Body2) ? "" : Environment.NewLine + n.Body2), Padding = new Padding(6) };
            form.Controls.Add(text); form.Controls.Add(pic);
            var area = Screen.PrimaryScreen.WorkingArea;
            form.Location = new Point(area.Right - form.Width - 8, area.Bottom - form.Height - 8);
            bool reported = false;
            text.Click += (s, e) => { reported = true; Activated?.Invoke(this, new ToastNotificationEventArgs(n.ID)); form.Close(); };
            var timer = new Timer { Interval = 7000 };
            timer.Tick += (s, e) => { timer.Stop(); if (!form.IsDisposed) { TimedOut?.Invoke(this, new ToastNotificationEventArgs(n.ID)); reported = true; form.Close(); } };
            form.FormClosed += (s, e) => { timer.Dispose(); if (!reported) UserCancelled?.Invoke(this, new ToastNotificationEventArgs(n.ID)); };
            form.Show();
            timer.Start();
        }

        /// <summary>
        /// In this stub the body is empty, so a toast stays until it is clicked, closed or times
        /// out. In DevExpress this call hides the notification.
        /// </summary>
        public void HideNotification(object id) { }
    }
}

using System;
using System.Windows;
using Microsoft.Practices.Unity;

namespace SeltaLor.Services
{
	/// <summary>
	/// <see cref="MessageBox"/> service.
	/// </summary>
	public class MessageBoxService : IMessageBoxService
	{

		/// <summary>
		/// Gets or sets the <see cref="ApplicationInfoService"/>.
		/// </summary>
		/// <value>The application information service.</value>
		[Dependency]
		protected virtual IApplicationInfoService ApplicationInfoService { get; set; }

		/// <summary>
		/// Initializes a new instance of the <see cref="MessageBoxService"/> class.
		/// </summary>
		public MessageBoxService()
		{
		}

		/// <summary>
		/// Gets or sets the owner element.
		/// </summary>
		/// <value>The owner element.</value>
		protected FrameworkElement OwnerElement { get; private set; }

		/// <summary>
		/// Shows the message box of an error.
		/// </summary>
		/// <param name="messageBoxText">The message box text.</param>
		/// <param name="caption">The caption.</param>
		/// <returns><see cref="MessageBoxResult"/>.</returns>
		public MessageBoxResult ShowError(string messageBoxText, string caption = null)
		{
			// The default result Yes is not one of the OK buttons, so the dialog uses its own
			// default.
			return Show(messageBoxText, caption, MessageBoxButton.OK, MessageBoxImage.Error, MessageBoxResult.Yes, MessageBoxOptions.None);
		}

		/// <summary>
		/// Shows the message box of an <see cref="Exception"/>.
		/// </summary>
		/// <param name="exception">an <see cref="Exception"/>.</param>
		/// <param name="caption">The caption.</param>
		/// <returns><see cref="MessageBoxResult"/>.</returns>
		public MessageBoxResult ShowException(Exception exception, string caption = null)
		{
			// Only the top-level message is shown; inner exceptions and the stack trace are not
			// included.
			string messageBoxText = exception.Message;
			return ShowError(messageBoxText, caption);
		}

		/// <summary>
		/// Shows the message box of a information.
		/// </summary>
		/// <param name="messageBoxText">The message box text.</param>
		/// <param name="caption">The caption.</param>
		/// <returns><see cref="MessageBoxResult"/>.</returns>
		public MessageBoxResult ShowInformation(string messageBoxText, string caption = null)
		{
			return Show(messageBoxText, caption, MessageBoxButton.OK, MessageBoxImage.Information, MessageBoxResult.Yes, MessageBoxOptions.None);
		}

		/// <summary>
		/// Shows the message box of a warning.
		/// </summary>
		/// <param name="messageBoxText">The message box text.</param>
		/// <param name="caption">The caption.</param>
		/// <returns><see cref="MessageBoxResult"/>.</returns>
		public MessageBoxResult ShowWarning(string messageBoxText, string caption = null)
		{
			return Show(messageBoxText, caption, MessageBoxButton.OK, MessageBoxImage.Warning, MessageBoxResult.Yes, MessageBoxOptions.None);
		}

		/// <summary>
		/// Shows the yes no.
		/// </summary>
		/// <param name="messageBoxText">The message box text.</param>
		/// <param name="caption">The caption.</param>
		/// <param name="defaultYes">if set to <c>true</c> 'YES' is the default result.</param>
		/// <returns><c>true</c> if 'YES', <c>false</c> if 'NO'.</returns>
		public bool ShowYesNo(string messageBoxText, string caption = null, bool defaultYes = true)
		{
			// The default result decides which button Enter selects and what closing the dialog
			// returns.
			MessageBoxResult defaultResult = defaultYes ? MessageBoxResult.Yes : MessageBoxResult.No;
			MessageBoxResult result = Show(messageBoxText, caption, MessageBoxButton.YesNo, MessageBoxImage.Question, defaultResult, MessageBoxOptions.None);
			// Any result other than Yes, including closing the dialog, counts as No.
			return result == MessageBoxResult.Yes;
		}

		/// <summary>
		/// Shows a message box that has a message and returns a result.
		/// </summary>
		/// <param name="messageBoxText">A <see cref="String"/> that specifies the text to display.</param>
		/// <param name="caption">A <see cref="String"/> that specifies the title bar caption to display.</param>
		/// <param name="buttons">A <see cref="MessageBoxButton"/> value that specifies which button or buttons to display.</param>
		/// <param name="icon">A <see cref="MessageBoxImage"/> value that specifies the icon to display.</param>
		/// <param name="defaultResult">A <see cref="MessageBoxResult"/> value that specifies the default result of the message box</param>
		/// <param name="options"> A <see cref="MessageBoxOptions"/> value object that specifies the options.</param>
		/// <returns>A <see cref="MessageBoxResult"/> value that specifies which message box button is clicked by the user.</returns>
		public virtual MessageBoxResult Show(string messageBoxText, string caption = null, MessageBoxButton buttons = MessageBoxButton.OK, MessageBoxImage icon = MessageBoxImage.None, MessageBoxResult defaultResult = MessageBoxResult.None, MessageBoxOptions options = MessageBoxOptions.None)
		{
			// OwnerElement has a private setter and is never assigned in this class, so unless a
			// derived class sets it, the owner window is null and the dialog falls back to the
			// application name caption.
			Window ownerWnd = OwnerElement == null ? null : GetOwnerWindow(OwnerElement);

			if (ownerWnd == null)
			{
				// An empty caption is treated like null, so a dialog never shows a blank title
				// bar.
				if (string.IsNullOrEmpty(caption)) caption = ApplicationInfoService.ApplicationName;
				return MessageBox.Show(messageBoxText, caption, buttons, icon, defaultResult, options);
			}
			else
			{
				// With an owner window, its title becomes the default caption and the dialog is
				// modal to that window.
				if (string.IsNullOrEmpty(caption)) caption = ownerWnd.Title;
				return MessageBox.Show(ownerWnd, messageBoxText, caption, buttons, icon, defaultResult, options);
			}
		}

		/// <summary>
		/// Gets the owner window.
		/// </summary>
		/// <param name="ownerElement">The owner element.</param>
		/// <returns>Window.</returns>
		protected static Window GetOwnerWindow(FrameworkElement ownerElement)
		{
			// Walks up the logical tree through Parent, stopping at the first element that is
			// itself a Window or is hosted in one.
			for (FrameworkElement element = ownerElement; element != null; element = element.Parent as FrameworkElement)
			{
				Window window = element as Window;
				if (window != null) return window;

				// Window.GetWindow also resolves elements that sit in a window's visual tree even
				// when the logical Parent chain is broken.
				window = Window.GetWindow(element);
				if (window != null) return window;
			}

			return null;
		}
	}
}

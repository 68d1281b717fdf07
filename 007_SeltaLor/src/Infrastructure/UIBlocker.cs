/*
 * Blocks a WPF control for the lifetime of the object: the constructor records the control's
 * IsEnabled and the global Mouse.OverrideCursor, then disables the control and shows the wait
 * cursor, and Dispose puts both back. Both changes go through the control's Dispatcher, so they
 * run on its UI thread. With nested blockers, the inner one records the already-disabled state and
 * the wait cursor, so disposing it leaves the outer block in place until the outer one is disposed
 * too.
 */
using System;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using System.Windows.Threading;

namespace SeltaLor.Infrastructure
{
    /// <summary>
    /// コントロールを using ステートメントで囲むことで、コントロールを無効にし、カーソルを砂時計にします。
    /// using ステートメントの中で行われた処理を抜けた時にもとに戻します。
    /// </summary>
    public class UIBlocker : IDisposable
    {
        /// <summary>
        /// ブロック対象のコントロール。
        /// </summary>
        private readonly Control control;

        /// <summary>
        /// コントロールに設定されているもともと Enabled の値。
        /// </summary>
        private readonly bool originalEnabled;

        /// <summary>
        /// もともとのマウスカーソルの値。
        /// </summary>
        private readonly Cursor originalCursor;

        /// <summary>
        /// ブロック解除時に呼出す追加処理。
        /// </summary>
        private readonly Action endAction;

        /// <summary>
        /// Dispose 済であることを表すフラグ。
        /// </summary>
        private bool isDisposed;

        /// <summary>
        /// UIBlocker の新しいインスタンスを初期化します。
        /// </summary>
        /// <param name="control">ブロック対象のコントロール</param>
        public UIBlocker(Control control)
            : this(control, null, null)
        {
        }

        /// <summary>
        /// UIBlocker の新しいインスタンスを初期化します。
        /// </summary>
        /// <param name="control">ブロック対象のコントロール</param>
        /// <param name="startAction">ブロック時に呼出す追加処理</param>
        /// <param name="endAction">ブロック解除時に呼出す追加処理</param>
        public UIBlocker(Control control, Action startAction, Action endAction)
        {
            this.control = control;

            // The originals are read before the Invoke below changes them, so Dispose can put back
            // exactly what was there before.
            this.originalEnabled = control.IsEnabled;
            this.originalCursor = Mouse.OverrideCursor;
            this.endAction = endAction;

            // Invoke is synchronous, so the constructor returns only after startAction has run and
            // the control has been disabled.
            this.control.Dispatcher.Invoke(() =>
                            {
                                if (startAction != null) startAction();
                                this.control.IsEnabled = false;
                                Mouse.OverrideCursor = Cursors.Wait;
                            });
        }

        /// <summary>
        /// コントロールに対するブロックを解除します。
        /// </summary>
        public void Dispose()
        {
            // Repeat calls return here, so a second Dispose neither runs endAction again nor
            // overwrites state set since the first one.
            if (isDisposed) return;

            isDisposed = true;
            control.Dispatcher.Invoke(() =>
                    {
                        // originalCursor may be null, which removes the cursor override instead of
                        // setting a specific cursor.
                        Mouse.OverrideCursor = originalCursor;
                        control.IsEnabled = originalEnabled;
                        if (endAction != null)
                        {
                            endAction();
                        }
                    });
        }
    }
}

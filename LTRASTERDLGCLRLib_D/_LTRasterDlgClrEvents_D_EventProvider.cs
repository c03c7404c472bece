namespace LTRASTERDLGCLRLib_D
{
  using System;
  using System.Collections;
  using System.Runtime.InteropServices;
  using System.Runtime.InteropServices.ComTypes;

  /// <summary>
  /// Connects DlgHelp handlers to the component: each handler added gets its own sink helper,
  /// advised on the component's connection point for _LTRasterDlgClrEvents_D; removing the handler
  /// unadvises that sink. The runtime creates the provider with the COM object (see the
  /// ComEventInterface attribute of _LTRasterDlgClrEvents_D_Event).
  /// </summary>
  internal sealed class _LTRasterDlgClrEvents_D_EventProvider : _LTRasterDlgClrEvents_D_Event, IDisposable
  {
    private IConnectionPointContainer m_ConnectionPointContainer;
    private IConnectionPoint m_ConnectionPoint;
    private ArrayList m_aEventSinkHelpers;

    public _LTRasterDlgClrEvents_D_EventProvider(object pointContainer)
    {
      m_ConnectionPointContainer = (IConnectionPointContainer)pointContainer;
    }

    public event _LTRasterDlgClrEvents_D_DlgHelpEventHandler DlgHelp
    {
      add
      {
        lock (this)
        {
          if (m_ConnectionPoint == null)
          {
            Guid iid = typeof(_LTRasterDlgClrEvents_D).GUID;
            m_ConnectionPointContainer.FindConnectionPoint(ref iid, out m_ConnectionPoint);
            m_aEventSinkHelpers = new ArrayList();
          }
          _LTRasterDlgClrEvents_D_SinkHelper sink = new _LTRasterDlgClrEvents_D_SinkHelper();
          int cookie;
          m_ConnectionPoint.Advise(sink, out cookie);
          sink.m_dwCookie = cookie;
          sink.m_DlgHelpDelegate = value;
          m_aEventSinkHelpers.Add(sink);
        }
      }
      remove
      {
        lock (this)
        {
          if (m_aEventSinkHelpers == null)
            return;
          for (int i = 0; i < m_aEventSinkHelpers.Count; i++)
          {
            _LTRasterDlgClrEvents_D_SinkHelper sink = (_LTRasterDlgClrEvents_D_SinkHelper)m_aEventSinkHelpers[i];
            if (sink.m_DlgHelpDelegate != null && sink.m_DlgHelpDelegate.Equals(value))
            {
              m_aEventSinkHelpers.RemoveAt(i);
              m_ConnectionPoint.Unadvise(sink.m_dwCookie);
              break;
            }
          }
        }
      }
    }

    /// <summary>
    /// Unadvises every sink still connected and lets go of the connection point.
    /// </summary>
    public void Dispose()
    {
      lock (this)
      {
        if (m_ConnectionPoint == null)
          return;
        foreach (_LTRasterDlgClrEvents_D_SinkHelper sink in m_aEventSinkHelpers)
          m_ConnectionPoint.Unadvise(sink.m_dwCookie);
        Marshal.ReleaseComObject(m_ConnectionPoint);
        m_ConnectionPoint = null;
        m_aEventSinkHelpers = null;
      }
    }
  }
}

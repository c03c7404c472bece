#!/usr/bin/env bash
# Brings up what PhotoShield needs from its stand-ins (see README), then runs the command given:
#   stubs/env.sh COMMAND [ARGS...]
# Folders for the device stand-ins come from these variables (defaults under the temporary folder).
set -e
here=$(cd "$(dirname "$0")" && pwd)
tmp=${TMPDIR:-/tmp}
export MONO_IOMAP=all
export PHOTOSHIELD_DISC=${PHOTOSHIELD_DISC:-$tmp/PhotoShield/disc}
export PHOTOSHIELD_CAMERA=${PHOTOSHIELD_CAMERA:-$tmp/PhotoShield/camera}
export PHOTOSHIELD_OUTBOX=${PHOTOSHIELD_OUTBOX:-$tmp/PhotoShield/outbox}
export PHOTOSHIELD_PRINTS=${PHOTOSHIELD_PRINTS:-$tmp/PhotoShield/prints}
mkdir -p "$PHOTOSHIELD_DISC" "$PHOTOSHIELD_CAMERA" "$PHOTOSHIELD_OUTBOX" "$PHOTOSHIELD_PRINTS"
# The native stand-ins (libole32.so, libSSPU.DLL.so) are built beside the program.
export LD_LIBRARY_PATH="$here/../PhotoShield/bin/Debug/net48${LD_LIBRARY_PATH:+:$LD_LIBRARY_PATH}"

# A MAPI mail client is installed: the value the program checks before it sends mail.
mapi="/etc/mono/registry/LocalMachine/software/microsoft/windows messaging subsystem"
if [ ! -f "$mapi/values.xml" ] && mkdir -p "$mapi" 2>/dev/null; then
  printf '<values>\n<value name="MAPI"\ntype="string">1</value>\n</values>\n' > "$mapi/values.xml"
fi

# The printer: CUPS with a PDF queue whose files land in $PHOTOSHIELD_PRINTS.
if [ -x /usr/sbin/cupsd ] && [ -w /etc/cups ]; then
  sed -i "s|^#\?Out .*|Out $PHOTOSHIELD_PRINTS|" /etc/cups/cups-pdf.conf 2>/dev/null || true
  chmod 1777 "$PHOTOSHIELD_PRINTS"
  if ! lpstat -r 2>/dev/null | grep -q "is running"; then
    /usr/sbin/cupsd
    for _ in $(seq 50); do lpstat -r 2>/dev/null | grep -q "is running" && break; sleep 0.2; done
  fi
  if ! lpstat -p PDF >/dev/null 2>&1; then
    lpadmin -p PDF -v cups-pdf:/ -m lsb/usr/cups-pdf/CUPS-PDF_opt.ppd -E && lpadmin -d PDF
  fi
fi
exec "$@"

#!/usr/bin/env bash
# Sets up what building, testing and running BankPaymentModel need on this machine (Debian, as
# root). Re-runnable: each step is skipped when its work is already done.
set -euo pipefail
cd "$(dirname "$0")"

need=()
command -v mono >/dev/null || need+=(mono-complete)
if [ ${#need[@]} -gt 0 ]; then
  apt-get update
  DEBIAN_FRONTEND=noninteractive apt-get install -y "${need[@]}"
fi

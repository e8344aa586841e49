#!/usr/bin/env bash
# 印刷プレビュー用のプリンターの代わり: CUPS を起動し、PDF に書き出すプリンター PDF を既定にする
# (Mono の PrintDocument / PrintPreviewDialog はプリンターが一つも無いと動かない)。
# 要るもの (Debian): cups printer-driver-cups-pdf。root で実行する。
set -eu
if ! lpstat -r 2>/dev/null | grep -qx "scheduler is running"; then
    cupsd
    for i in $(seq 50); do lpstat -r 2>/dev/null | grep -qx "scheduler is running" && break; sleep 0.2; done
fi
if ! lpstat -p PDF >/dev/null 2>&1; then
    lpadmin -p PDF -E -v cups-pdf:/ -P /usr/share/ppd/cups-pdf/CUPS-PDF_opt.ppd -o PageSize=A4
fi
lpadmin -d PDF
lpstat -d

#!/bin/sh
# Stand-in for the printer: a PDF printer made of Debian's cups and printer-driver-cups-pdf.
# Starts cupsd if it is not running and makes the queue PDF the default printer; Mono's
# PrintDocument.Print then writes each printed document as a PDF into $HOME/PDF.
if ! lpstat -r 2>/dev/null | grep -q "is running"; then
    cupsd
    for i in 1 2 3 4 5 6 7 8 9 10; do
        lpstat -r 2>/dev/null | grep -q "is running" && break
        sleep 1
    done
fi
lpadmin -p PDF -v cups-pdf:/ -P /usr/share/ppd/cups-pdf/CUPS-PDF_opt.ppd -E
lpadmin -d PDF

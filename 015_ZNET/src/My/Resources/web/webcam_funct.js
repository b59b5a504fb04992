/* Pagina webcam dell'editor web Z-NET: ricarica le quattro immagini ogni webcamRefresh secondi,
   Play/Pausa fermano e riprendono l'aggiornamento, un clic apre l'immagine ingrandita. */
var webcamSorgenti = [];
var webcamTimer = null;
var webcamSecondi = 5;

function webcamCarica() {
    var t = new Date().getTime();
    for (var i = 0; i < webcamSorgenti.length; i++) {
        var img = document.getElementById("webcam" + i);
        if (img && webcamSorgenti[i]) {
            img.src = webcamSorgenti[i] + (webcamSorgenti[i].indexOf("?") < 0 ? "?" : "&") + "t=" + t;
        }
    }
}

function webcamAvvia(sorgenti, secondi) {
    webcamSorgenti = sorgenti;
    if (secondi > 0) { webcamSecondi = secondi; }
    webcamCarica();
    webcamPlay();
}

function webcamPlay() {
    if (webcamTimer === null) { webcamTimer = setInterval(webcamCarica, webcamSecondi * 1000); }
    document.getElementById("btnPlay").src = "webcam_playON.jpg";
    document.getElementById("btnPause").src = "webcam_pauseOFF.jpg";
}

function webcamPausa() {
    if (webcamTimer !== null) { clearInterval(webcamTimer); webcamTimer = null; }
    document.getElementById("btnPlay").src = "webcam_playOFF.jpg";
    document.getElementById("btnPause").src = "webcam_pauseON.jpg";
}

function webcamZoom(i) {
    if (!webcamSorgenti[i]) { return; }
    window.open("webcam_winZoom.html?img=" + encodeURIComponent(webcamSorgenti[i]) + "&sec=" + webcamSecondi,
        "webcamZoom", "width=680,height=540,resizable=yes");
}
